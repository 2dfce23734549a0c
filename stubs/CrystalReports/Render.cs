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
            foreach (var loSection in poReport.ReportDefinition.Sections)
                foreach (var loObj in loSection.ReportObjects.Where(o => o.Kind == ReportObjectKind.TextObject))
                    paBlocks.Add(new Block { Kind = 1, Cells = new[] { loObj.Text }, Size = loObj.Font.Size });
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

        public static void WritePdf(ReportDocument poReport, Stream poStream)
        {
            UseFontFiles();
            var laBlocks = Layout(poReport);
            const double Margin = 36;
            var loDocument = new PdfDocument();
            loDocument.Info.Title = poReport.Name;
            bool llWide = laBlocks.Any(b => b.Kind == 2 && b.Cells.Length > 6);
            XGraphics loGfx = null;
            PdfPage loPage = null;
            double lnY = 0;
            Block loHeader = null;
            foreach (var loBlock in laBlocks)
            {
                if (loBlock.Kind == 2) loHeader = loBlock;
                var loFont = new XFont("Report", loBlock.Size, loBlock.Kind == 0 || loBlock.Kind == 2 ? XFontStyleEx.Bold : XFontStyleEx.Regular);
                double lnHeight = loFont.GetHeight() + 3;
                if (loGfx == null || lnY + lnHeight > loPage.Height.Point - Margin)
                {
                    if (loGfx != null) loGfx.Dispose();
                    loPage = loDocument.AddPage();
                    loPage.Size = PageSize.A4;
                    loPage.Orientation = llWide ? PageOrientation.Landscape : PageOrientation.Portrait;
                    loGfx = XGraphics.FromPdfPage(loPage);
                    lnY = Margin;
                    if (loBlock.Kind == 3 && loHeader != null) lnY = DrawRow(loGfx, loHeader, new XFont("Report", 9, XFontStyleEx.Bold), Margin, lnY, loPage.Width.Point - 2 * Margin);
                }
                double lnWidth = loPage.Width.Point - 2 * Margin;
                if (loBlock.Kind < 2)
                {
                    loGfx.DrawString(Fit(loGfx, loBlock.Cells[0], loFont, lnWidth), loFont, XBrushes.Black, Margin, lnY, XStringFormats.TopLeft);
                    lnY += lnHeight;
                }
                else lnY = DrawRow(loGfx, loBlock, loFont, Margin, lnY, lnWidth);
            }
            if (loGfx != null) loGfx.Dispose();
            loDocument.Save(poStream, false);
        }

        private static double DrawRow(XGraphics poGfx, Block poRow, XFont poFont, double pnX, double pnY, double pnWidth)
        {
            double lnCell = pnWidth / poRow.Cells.Length;
            for (int i = 0; i < poRow.Cells.Length; i++)
                poGfx.DrawString(Fit(poGfx, poRow.Cells[i], poFont, lnCell - 4), poFont, XBrushes.Black, pnX + i * lnCell, pnY, XStringFormats.TopLeft);
            pnY += poFont.GetHeight() + 3;
            if (poRow.Kind == 2) poGfx.DrawLine(XPens.Black, pnX, pnY - 1, pnX + pnWidth, pnY - 1);
            return pnY;
        }

        /// <summary>Cuts the text to the width it is given.</summary>
        private static string Fit(XGraphics poGfx, string pcText, XFont poFont, double pnWidth)
        {
            pcText = (pcText ?? "").Replace("\r", " ").Replace("\n", " ");
            while (pcText.Length > 0 && poGfx.MeasureString(pcText, poFont).Width > pnWidth)
                pcText = pcText.Substring(0, Math.Max(0, Math.Min(pcText.Length - 1, (int)(pcText.Length * pnWidth / poGfx.MeasureString(pcText, poFont).Width))));
            return pcText;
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
