// Stand-in for the LiveSwitch HTML editor control (LiveSwitch.TextControl): the HTML is edited as
// source text in a text box. Embedded images travel as "cid:<FileId>" references in the HTML and
// are shown here as the paths of their local files.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace LiveSwitch.TextControl
{
    public class DTOImage
    {
        public string FileId { get; set; }
        public string FileSrc { get; set; }
    }

    public class DTOHtml
    {
        public string HtmlText { get; set; }
        public List<DTOImage> Images { get; } = new List<DTOImage>();
    }

    /// <summary>The loaded document; Body is the content of the body element (all the HTML where it has none).</summary>
    public class EditorDocument
    {
        private readonly Editor _editor;
        internal EditorDocument(Editor editor) { _editor = editor; }

        public string Body
        {
            get
            {
                var loMatch = Regex.Match(_editor.Html, @"<body[^>]*>(.*?)(</body>|$)", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                return loMatch.Success ? loMatch.Groups[1].Value : _editor.Html;
            }
        }
    }

    public class Editor : UserControl
    {
        private static readonly Regex _imageSource = new Regex("(<img\\b[^>]*?\\bsrc\\s*=\\s*)([\"'])(.*?)\\2", RegexOptions.IgnoreCase | RegexOptions.Singleline);
        private readonly TextBox _text = new TextBox { Multiline = true, ScrollBars = ScrollBars.Both, AcceptsReturn = true, AcceptsTab = true, Dock = DockStyle.Fill };
        private readonly Dictionary<string, string> _fileIds = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        public Editor()
        {
            Controls.Add(_text);
            Document = new EditorDocument(this);
        }

        public EditorDocument Document { get; private set; }

        public string Html
        {
            get { return _text.Text; }
            set { _text.Text = value ?? ""; }
        }

        /// <summary>The HTML with each "cid:FileId" image source replaced by the path of its file.</summary>
        public string FromDTOHtml(DTOHtml poHtml)
        {
            string lcHtml = poHtml.HtmlText ?? "";
            foreach (var loImage in poHtml.Images)
            {
                _fileIds[loImage.FileSrc] = loImage.FileId;
                lcHtml = _imageSource.Replace(lcHtml, m => string.Equals(m.Groups[3].Value, "cid:" + loImage.FileId, StringComparison.OrdinalIgnoreCase)
                    ? m.Groups[1].Value + m.Groups[2].Value + loImage.FileSrc + m.Groups[2].Value : m.Value);
            }
            return lcHtml;
        }

        /// <summary>The HTML with each local image file referenced as "cid:FileId", and those images;
        /// a file loaded through FromDTOHtml keeps its id, another takes its file name.</summary>
        public DTOHtml toDTOHtml()
        {
            var loResult = new DTOHtml();
            var loSeen = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            loResult.HtmlText = _imageSource.Replace(Html, m =>
            {
                string lcSrc = m.Groups[3].Value;
                if (Regex.IsMatch(lcSrc, "^(cid|https?|data|ftp|mailto):", RegexOptions.IgnoreCase)) return m.Value;
                string lcFile = lcSrc.StartsWith("file:", StringComparison.OrdinalIgnoreCase) ? new Uri(lcSrc).LocalPath : lcSrc;
                string lcId;
                if (!_fileIds.TryGetValue(lcFile, out lcId)) lcId = Path.GetFileName(lcFile.Replace('\\', '/'));
                if (loSeen.Add(lcId)) loResult.Images.Add(new DTOImage { FileId = lcId, FileSrc = lcFile });
                return m.Groups[1].Value + m.Groups[2].Value + "cid:" + lcId + m.Groups[2].Value;
            });
            return loResult;
        }
    }
}
