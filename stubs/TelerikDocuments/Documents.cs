// Stand-in for the Telerik rich-text document model and its DOCX and HTML format providers: a
// document is a list of paragraphs of styled spans (bold, italic, underline) and fields (a field
// code and its result). DOCX goes through DocumentFormat.OpenXml.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using Telerik.WinForms.Documents.Model;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Telerik.WinForms.Documents.Model
{
    /// <summary>
    /// Import builds paragraphs of spans by walking the DOCX runs with OpenXml, or by scanning HTML
    /// tokens with one regular expression. Export writes those spans back out as runs and simple
    /// fields, or as inline tags.
    /// </summary>
    public enum FieldDisplayMode { Code, Result }

    public class RadDocument
    {
        public List<Paragraph> Paragraphs { get; } = new List<Paragraph>();
    }

    public class Paragraph
    {
        public List<Span> Inlines { get; } = new List<Span>();
    }

    public class Span
    {
        public string Text { get; set; } = "";
        /// <summary>The field's code (e.g. "MERGEFIELD Name") where the span is a field; Text is its result.</summary>
        public string FieldCode { get; set; }
        public bool Bold { get; set; }
        public bool Italic { get; set; }
        public bool Underline { get; set; }
    }
}

namespace Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx
{
    public class DocxFormatProvider
    {
        public RadDocument Import(byte[] input) { return Import(new MemoryStream(input)); }

        /// <summary>Reads the text of every paragraph of the body (table cells included), the run
        /// styles, and simple and complex fields.</summary>
        public RadDocument Import(Stream input)
        {
            var loDocument = new RadDocument();
            using (var loWord = WordprocessingDocument.Open(input, false))
            {
                // Each body paragraph, including one inside a table cell, becomes a flat
                // Paragraph, so rows and cells are lost. Fonts, sizes and colours are also
                // dropped, while Telerik's DOCX import keeps tables and that formatting.
                foreach (var loPara in loWord.MainDocumentPart.Document.Body.Descendants<W.Paragraph>())
                {
                    var loParagraph = new Paragraph();
                    string lcCode = null;
                    Span loField = null;
                    W.SimpleField loSimple = null;
                    foreach (var loRun in loPara.Descendants<W.Run>())
                    {
                        var loChar = loRun.GetFirstChild<W.FieldChar>();
                        if (loChar != null && loChar.FieldCharType != null)
                        {
                            var loType = loChar.FieldCharType.Value;
                            if (loType == W.FieldCharValues.Begin) { lcCode = ""; loField = null; }
                            else if (loType == W.FieldCharValues.Separate && lcCode != null) loParagraph.Inlines.Add(loField = new Span { FieldCode = lcCode.Trim() });
                            else if (loType == W.FieldCharValues.End)
                            {
                                if (loField == null && lcCode != null) loParagraph.Inlines.Add(new Span { FieldCode = lcCode.Trim() });
                                lcCode = null; loField = null;
                            }
                            continue;
                        }
                        if (lcCode != null && loField == null) { lcCode += string.Concat(loRun.Elements<W.FieldCode>().Select(x => x.Text)); continue; }
                        string lcText = string.Concat(loRun.ChildElements.Select(x => x is W.Text ? x.InnerText : x is W.TabChar ? "\t" : x is W.Break ? "\n" : ""));
                        var loParentField = loRun.Parent as W.SimpleField;
                        if (loParentField != null)
                        {
                            if (loParentField != loSimple) loParagraph.Inlines.Add(loField = new Span { FieldCode = (loParentField.Instruction?.Value ?? "").Trim() });
                            loSimple = loParentField;
                            loField.Text += lcText;
                            continue;
                        }
                        if (loField != null) { loField.Text += lcText; continue; }
                        var loProps = loRun.RunProperties;
                        loParagraph.Inlines.Add(new Span
                        {
                            Text = lcText,
                            Bold = loProps?.Bold != null && (loProps.Bold.Val == null || loProps.Bold.Val.Value),
                            Italic = loProps?.Italic != null && (loProps.Italic.Val == null || loProps.Italic.Val.Value),
                            Underline = loProps?.Underline != null && loProps.Underline.Val != null && loProps.Underline.Val.Value != W.UnderlineValues.None
                        });
                    }
                    loDocument.Paragraphs.Add(loParagraph);
                }
            }
            return loDocument;
        }

        public byte[] Export(RadDocument document)
        {
            var loStream = new MemoryStream();
            Export(document, loStream);
            return loStream.ToArray();
        }

        public void Export(RadDocument document, Stream output)
        {
            using (var loWord = WordprocessingDocument.Create(output, WordprocessingDocumentType.Document))
            {
                var loBody = new W.Body();
                foreach (var loParagraph in document.Paragraphs)
                {
                    var loPara = new W.Paragraph();
                    foreach (var loSpan in loParagraph.Inlines)
                    {
                        var loRun = new W.Run();
                        var laProps = new List<OpenXmlElement>();
                        if (loSpan.Bold) laProps.Add(new W.Bold());
                        if (loSpan.Italic) laProps.Add(new W.Italic());
                        if (loSpan.Underline) laProps.Add(new W.Underline { Val = W.UnderlineValues.Single });
                        if (laProps.Count > 0) loRun.Append(new W.RunProperties(laProps));
                        loRun.Append(new W.Text(loSpan.Text ?? "") { Space = SpaceProcessingModeValues.Preserve });
                        loPara.Append(loSpan.FieldCode == null ? (OpenXmlElement)loRun : new W.SimpleField(loRun) { Instruction = loSpan.FieldCode });
                    }
                    loBody.Append(loPara);
                }
                loWord.AddMainDocumentPart().Document = new W.Document(loBody);
            }
        }
    }
}

namespace Telerik.WinForms.Documents.FormatProviders.Html
{
    public class HtmlFormatProvider
    {
        private static readonly Regex _token = new Regex(@"<!--.*?-->|<(/?)([a-zA-Z0-9]+)[^>]*>|<[^>]*>|([^<]+)", RegexOptions.Singleline);
        private static readonly HashSet<string> _blocks = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "li", "tr", "table", "ul", "ol", "blockquote", "pre" };

        public RadDocument Import(byte[] input)
        {
            using (var loReader = new StreamReader(new MemoryStream(input), Encoding.UTF8, true)) return Import(loReader.ReadToEnd());
        }

        /// <summary>Block tags and line breaks start paragraphs; b/strong, i/em and u style the text;
        /// script, style and head content is skipped.</summary>
        public RadDocument Import(string input)
        {
            var loDocument = new RadDocument();
            var loParagraph = new Paragraph();
            int liBold = 0, liItalic = 0, liUnderline = 0;
            string lcSkip = null;
            foreach (Match loToken in _token.Matches(input ?? ""))
            {
                // Only the tag name is read and attributes are ignored, so inline CSS such as a
                // bold font-weight leaves the text plain, whereas Telerik's HTML import applies
                // it.
                string lcTag = loToken.Groups[2].Value.ToLowerInvariant();
                bool llClose = loToken.Groups[1].Length > 0;
                if (lcSkip != null) { if (llClose && lcTag == lcSkip) lcSkip = null; continue; }
                if (loToken.Groups[3].Success)
                {
                    string lcText = Regex.Replace(WebUtility.HtmlDecode(loToken.Value).Replace('\u00a0', ' '), @"\s+", " ");
                    if (loParagraph.Inlines.Count == 0) lcText = lcText.TrimStart();
                    if (lcText.Length > 0) loParagraph.Inlines.Add(new Span { Text = lcText, Bold = liBold > 0, Italic = liItalic > 0, Underline = liUnderline > 0 });
                    continue;
                }
                int liStep = llClose ? -1 : 1;
                if (lcTag == "script" || lcTag == "style" || lcTag == "head") { if (!llClose) lcSkip = lcTag; }
                else if (lcTag == "b" || lcTag == "strong") liBold = Math.Max(0, liBold + liStep);
                else if (lcTag == "i" || lcTag == "em") liItalic = Math.Max(0, liItalic + liStep);
                else if (lcTag == "u") liUnderline = Math.Max(0, liUnderline + liStep);
                else if (lcTag == "br" || (_blocks.Contains(lcTag) && loParagraph.Inlines.Count > 0))
                {
                    loDocument.Paragraphs.Add(loParagraph);
                    loParagraph = new Paragraph();
                }
            }
            if (loParagraph.Inlines.Count > 0 || loDocument.Paragraphs.Count == 0) loDocument.Paragraphs.Add(loParagraph);
            return loDocument;
        }

        /// <summary>One p element a paragraph; a field is written as its result.</summary>
        public string Export(RadDocument document)
        {
            var loHtml = new StringBuilder("<html><body>");
            foreach (var loParagraph in document.Paragraphs)
            {
                loHtml.Append("<p>");
                foreach (var loSpan in loParagraph.Inlines)
                {
                    string lcText = WebUtility.HtmlEncode(loSpan.Text ?? "").Replace("\t", "&#9;").Replace("\n", "<br/>");
                    if (loSpan.Underline) lcText = "<u>" + lcText + "</u>";
                    if (loSpan.Italic) lcText = "<i>" + lcText + "</i>";
                    if (loSpan.Bold) lcText = "<b>" + lcText + "</b>";
                    loHtml.Append(lcText);
                }
                loHtml.Append("</p>");
            }
            return loHtml.Append("</body></html>").ToString();
        }
    }
}
