// Stand-in for the Telerik rich-text editor control: a RichTextBox that shows a RadDocument (styled
// spans, fields as their code or result) and gives it back, rebuilt from the text where the user
// edited it.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using Telerik.WinForms.Documents.Model;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Keeps a RadDocument and shows it as RTF built from its spans, with bold, italic, underline
    /// and each field as its code or its result. After the user edits the text, reading Document
    /// rebuilds it with one unstyled span per line, so the styles and fields that were shown are
    /// dropped.
    /// </summary>
    public class RadRichTextEditor : RichTextBox, ISupportInitialize
    {
        private RadDocument _document = new RadDocument();
        private FieldDisplayMode _fieldMode = FieldDisplayMode.Result;

        public event EventHandler DocumentChanged;

        public RadDocument Document
        {
            get
            {
                if (Modified)
                {
                    _document = new RadDocument();
                    foreach (var lcLine in Lines)
                    {
                        var loParagraph = new Paragraph();
                        loParagraph.Inlines.Add(new Span { Text = lcLine });
                        _document.Paragraphs.Add(loParagraph);
                    }
                    Modified = false;
                }
                return _document;
            }
            set
            {
                _document = value ?? new RadDocument();
                ShowDocument();
                DocumentChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        [DefaultValue(typeof(Color), "Empty")]
        public Color BorderColor { get; set; }

        [DefaultValue(typeof(Color), "Empty")]
        public Color SelectionFill { get; set; }

        public SizeF ScaleFactor
        {
            get { return new SizeF(ZoomFactor, ZoomFactor); }
            set { ZoomFactor = value.Width; }
        }

        /// <summary>Shows every field as its code ({MERGEFIELD Name}) or as its result.</summary>
        public void UpdateAllFields(FieldDisplayMode displayMode)
        {
            _fieldMode = displayMode;
            ShowDocument();
        }

        private void ShowDocument()
        {
            var loRtf = new StringBuilder(@"{\rtf1\ansi\deff0{\fonttbl{\f0 " + Font.Name + @";}}\f0\fs" + (int)(Font.SizeInPoints * 2) + " ");
            foreach (var loParagraph in _document.Paragraphs)
            {
                foreach (var loSpan in loParagraph.Inlines)
                {
                    string lcText = loSpan.FieldCode != null && _fieldMode == FieldDisplayMode.Code ? "{" + loSpan.FieldCode + "}" : loSpan.Text ?? "";
                    string lcStyle = (loSpan.Bold ? @"\b" : "") + (loSpan.Italic ? @"\i" : "") + (loSpan.Underline ? @"\ul" : "");
                    loRtf.Append("{").Append(lcStyle).Append(lcStyle.Length > 0 ? " " : "");
                    foreach (char c in lcText)
                        loRtf.Append(c == '\\' || c == '{' || c == '}' ? "\\" + c : c == '\n' ? @"\line " : c == '\t' ? @"\tab " : c > 127 ? @"\u" + (short)c + "?" : c.ToString());
                    loRtf.Append("}");
                }
                loRtf.Append(@"\par ");
            }
            Rtf = loRtf.Append("}").ToString();
            Modified = false;
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }
}
