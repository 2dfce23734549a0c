// Stand-in for the Crystal Reports renderer: lays a report out as headings, text lines and tables
// (its text objects, parameters and data, then each sub-report) and draws that into a PDF with
// PDFsharp, or into plain text for the viewer.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using CrystalDecisions.Shared;
using PdfSharp;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal static class ReportRender
    {
        /// <summary>Kind 0 heading, 1 text line, 2 table header, 3 table row.</summary>
        private sealed class Block
        {
            public int Kind;
            public string[] Cells;
            public double Size = 9;
        }

        private static List<Block> Layout(ReportDocument poReport)
        {
            var laBlocks = new List<Block>();
            Add(poReport, poReport.Culture, laBlocks);
            return laBlocks;
        }

        private static void Add(ReportDocument poReport, CultureInfo poCulture, List<Block> paBlocks)
        {
            paBlocks.Add(new Block { Kind = 0, Cells = new[] { poReport.Name }, Size = 12 });
            // Field objects are skipped, and sections only set the order of the text objects, not
            // their position. The library instead places every object, field objects included,
            // where the report design puts it.
            foreach (var loSection in poReport.ReportDefinition.Sections)
                foreach (var loObj in loSection.ReportObjects.Where(o => o.Kind == ReportObjectKind.TextObject))
                    paBlocks.Add(new Block { Kind = 1, Cells = new[] { loObj.Text }, Size = loObj.Font.Size });
            // Each parameter of this report is printed as a "name: value" line whether or not the
            // design shows it. The library prints a parameter only where a parameter field is
            // placed in the report.
            foreach (var loParam in poReport.OwnParameters)
                paBlocks.Add(new Block { Kind = 1, Cells = new[] { loParam.Name + ": " + Format(loParam.Value, poCulture) } });
            foreach (var loTable in poReport.Database.Tables.Where(t => t.Data != null && t.Data.Columns.Count > 0))
            {
                var loData = loTable.Data;
                paBlocks.Add(new Block { Kind = 2, Cells = loData.Columns.Cast<DataColumn>().Select(c => c.ColumnName).ToArray() });
                foreach (DataRow loRow in loData.Rows)
                    paBlocks.Add(new Block { Kind = 3, Cells = loRow.ItemArray.Select(v => Format(v, poCulture)).ToArray() });
            }
            foreach (var loSub in poReport.Subreports) Add(loSub, poCulture, paBlocks);
        }

        private static string Format(object poValue, CultureInfo poCulture)
        {
            if (poValue == null || poValue is DBNull) return "";
            if (poValue is DateTime)
            {
                var ldValue = (DateTime)poValue;
                return ldValue.ToString(ldValue.TimeOfDay == TimeSpan.Zero ? "d" : "g", poCulture);
            }
            if (poValue is byte[]) return "[" + ((byte[])poValue).Length + " bytes]";
            var loFormattable = poValue as IFormattable;
            return loFormattable != null ? loFormattable.ToString(null, poCulture) : poValue.ToString();
        }

        /// <summary>Plain text of the report, CR LF line ends; table columns are padded to their widest cell (at most 40).</summary>
        public static string Text(ReportDocument poReport)
        {
            var loText = new StringBuilder();
            var laBlocks = Layout(poReport);
            int[] laWidths = null;
            for (int i = 0; i < laBlocks.Count; i++)
            {
                var loBlock = laBlocks[i];
                if (loBlock.Kind < 2) { loText.Append(loBlock.Kind == 0 ? "== " + loBlock.Cells[0] + " ==" : loBlock.Cells[0]).Append("\r\n"); continue; }
                if (loBlock.Kind == 2)
                {
                    laWidths = loBlock.Cells.Select(c => c.Length).ToArray();
                    for (int j = i + 1; j < laBlocks.Count && laBlocks[j].Kind == 3; j++)
                        for (int k = 0; k < laWidths.Length; k++) laWidths[k] = Math.Max(laWidths[k], laBlocks[j].Cells[k].Length);
                    for (int k = 0; k < laWidths.Length; k++) laWidths[k] = Math.Min(laWidths[k], 40);
                }
                loText.Append(string.Join(" | ", loBlock.Cells.Select((c, k) => (c.Length > laWidths[k] ? c.Substring(0, laWidths[k]) : c).PadRight(laWidths[k]))).TrimEnd()).Append("\r\n");
            }
            return loText.ToString();
        }

        /// <summary>
        /// Draws the report on A4 pages (landscape when a table has more than six columns). A table whose columns fit
        /// the page side by side at the width of their longest value is drawn so, widened to the page, its header
        /// repeated on each page; one that does not is drawn row by row as "column: value" lines of its non-empty
        /// values. Every line is wrapped at the page width.
        /// </summary>
        public static void WritePdf(ReportDocument poReport, Stream poStream)
        {
            UseFontFiles();
            var laBlocks = Layout(poReport);
            var loDocument = new PdfDocument();
            loDocument.Info.Title = poReport.Name;
            var loPages = new Pages(loDocument, laBlocks.Any(b => b.Kind == 2 && b.Cells.Length > 6));
            for (int i = 0; i < laBlocks.Count; i++)
            {
                var loBlock = laBlocks[i];
                if (loBlock.Kind == 2)
                {
                    var laRows = laBlocks.Skip(i + 1).TakeWhile(b => b.Kind == 3).ToList();
                    DrawTable(loPages, loBlock, laRows);
                    i += laRows.Count;
                    continue;
                }
                var loFont = new XFont("Report", loBlock.Size, loBlock.Kind == 0 ? XFontStyleEx.Bold : XFontStyleEx.Regular);
                foreach (var lcLine in Wrap(loBlock.Cells[0], loFont, loPages.Width)) loPages.Row(new[] { lcLine }, new[] { loPages.Width }, loFont, false);
            }
            loPages.Close();
            loDocument.Save(poStream, false);
        }

        private static void DrawTable(Pages poPages, Block poHeader, List<Block> paRows)
        {
            var loBold = new XFont("Report", 9, XFontStyleEx.Bold);
            var loFont = new XFont("Report", 9, XFontStyleEx.Regular);
            var laWidths = poHeader.Cells.Select((c, k) => paRows.Select(r => Width(r.Cells[k], loFont)).Concat(new[] { Width(c, loBold) }).Max() + 6).ToArray();
            if (laWidths.Sum() <= poPages.Width)
            {
                double lnScale = poPages.Width / laWidths.Sum();
                laWidths = laWidths.Select(w => w * lnScale).ToArray();
                poPages.Header = () => poPages.Row(poHeader.Cells, laWidths, loBold, true);
                poPages.Header();
                foreach (var loRow in paRows) poPages.Row(loRow.Cells, laWidths, loFont, false);
                poPages.Header = null;
                return;
            }
            foreach (var loRow in paRows)
            {
                for (int k = 0; k < poHeader.Cells.Length; k++)
                    if (loRow.Cells[k].Trim().Length > 0)
                        foreach (var lcLine in Wrap(poHeader.Cells[k] + ": " + loRow.Cells[k], loFont, poPages.Width))
                            poPages.Row(new[] { lcLine }, new[] { poPages.Width }, loFont, false);
                poPages.Row(new string[0], new double[0], loFont, true);
            }
        }

        private static readonly XGraphics _measure = XGraphics.CreateMeasureContext(new XSize(2000, 2000), XGraphicsUnit.Point, XPageDirection.Downwards);

        private static double Width(string pcText, XFont poFont) { lock (_measure) return _measure.MeasureString(pcText, poFont).Width; }

        /// <summary>The text in lines no wider than pnWidth, broken between words (inside a word longer than a line).</summary>
        private static IEnumerable<string> Wrap(string pcText, XFont poFont, double pnWidth)
        {
            var loLine = new StringBuilder();
            foreach (var lcWord in (pcText ?? "").Replace("\r", " ").Replace("\n", " ").Split(' '))
            {
                string lcWord2 = lcWord;
                while (Width(loLine.Length == 0 ? lcWord2 : loLine + " " + lcWord2, poFont) > pnWidth)
                {
                    if (loLine.Length > 0) { yield return loLine.ToString(); loLine.Clear(); continue; }
                    int liFit = 1;
                    while (liFit < lcWord2.Length && Width(lcWord2.Substring(0, liFit + 1), poFont) <= pnWidth) liFit++;
                    yield return lcWord2.Substring(0, liFit);
                    lcWord2 = lcWord2.Substring(liFit);
                }
                if (loLine.Length > 0) loLine.Append(' ');
                loLine.Append(lcWord2);
            }
            yield return loLine.ToString();
        }

        /// <summary>The pages being drawn: rows go down the page; a row that does not fit starts a new page (with Header).</summary>
        private sealed class Pages
        {
            private const double Margin = 36;
            private readonly PdfDocument _document;
            private readonly bool _landscape;
            private PdfPage _page;
            private XGraphics _gfx;
            private double _y;
            public Action Header;

            public Pages(PdfDocument poDocument, bool plLandscape)
            {
                _document = poDocument;
                _landscape = plLandscape;
                NewPage();
            }

            public double Width { get { return _page.Width.Point - 2 * Margin; } }

            private void NewPage()
            {
                if (_gfx != null) _gfx.Dispose();
                _page = _document.AddPage();
                _page.Size = PageSize.A4;
                _page.Orientation = _landscape ? PageOrientation.Landscape : PageOrientation.Portrait;
                _gfx = XGraphics.FromPdfPage(_page);
                _y = Margin;
            }

            /// <summary>Draws the cells side by side in columns of the widths given; a rule under a header row.</summary>
            public void Row(string[] paCells, double[] paWidths, XFont poFont, bool plRule)
            {
                double lnHeight = poFont.GetHeight() + 3;
                if (_y + lnHeight > _page.Height.Point - Margin)
                {
                    NewPage();
                    if (Header != null) Header();
                }
                double lnX = Margin;
                for (int i = 0; i < paCells.Length; i++)
                {
                    _gfx.DrawString(paCells[i], poFont, XBrushes.Black, lnX, _y, XStringFormats.TopLeft);
                    lnX += paWidths[i];
                }
                _y += lnHeight;
                if (plRule) _gfx.DrawLine(XPens.Black, Margin, _y - 1, Margin + Width, _y - 1);
            }

            public void Close() { _gfx.Dispose(); }
        }

        private static readonly object _lock = new object();

        private static void UseFontFiles()
        {
            lock (_lock)
                if (GlobalFontSettings.FontResolver == null) GlobalFontSettings.FontResolver = new FontFiles();
        }

        /// <summary>Every family is drawn with DejaVu Sans (Debian's fonts-dejavu-core), or with Arial
        /// from the Windows fonts folder where that is missing.</summary>
        private sealed class FontFiles : IFontResolver
        {
            private static readonly string[] _folders = { "/usr/share/fonts/truetype/dejavu", Environment.GetFolderPath(Environment.SpecialFolder.Fonts) };

            private static string Find(bool plBold)
            {
                foreach (var lcName in plBold ? new[] { "DejaVuSans-Bold.ttf", "arialbd.ttf" } : new[] { "DejaVuSans.ttf", "arial.ttf" })
                    foreach (var lcFolder in _folders.Where(f => !string.IsNullOrEmpty(f)))
                        if (File.Exists(Path.Combine(lcFolder, lcName))) return Path.Combine(lcFolder, lcName);
                return null;
            }

            public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
            {
                if (bold && Find(true) != null) return new FontResolverInfo("B", italic ? XStyleSimulations.ItalicSimulation : XStyleSimulations.None);
                return new FontResolverInfo("R", (bold ? XStyleSimulations.BoldSimulation : 0) | (italic ? XStyleSimulations.ItalicSimulation : 0));
            }

            public byte[] GetFont(string faceName)
            {
                string lcFile = Find(faceName == "B") ?? Find(false);
                if (lcFile == null) throw new FileNotFoundException("No font file found: install the fonts-dejavu-core package.");
                return File.ReadAllBytes(lcFile);
            }
        }
    }
}
