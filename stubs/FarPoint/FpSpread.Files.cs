// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// Excel files (through NPOI) and printing (through System.Drawing.Printing).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread.Model;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace FarPoint.Win.Spread
{
    public partial class FpSpread
    {
        // ---- Excel ----
        /// <summary>Writes every sheet to an .xls (or .xlsx) workbook; headers as includeHeaders says.</summary>
        public bool SaveExcel(string fileName, IncludeHeaders includeHeaders)
        {
            EndEdit(true);
            IWorkbook wb = fileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) ? (IWorkbook)new XSSFWorkbook() : new HSSFWorkbook();
            var dateStyle = wb.CreateCellStyle();
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("dd/mm/yyyy");
            var used = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < sheets.Count; i++)
            {
                var s = sheets[i];
                string name = string.IsNullOrEmpty(s.SheetName) ? "Sheet" + (i + 1) : s.SheetName;
                while (!used.Add(name)) name += "_";
                var xs = wb.CreateSheet(name);
                bool colHeaders = includeHeaders == IncludeHeaders.ColumnHeadersCustomOnly || includeHeaders == IncludeHeaders.BothCustomOnly;
                bool rowHeaders = includeHeaders == IncludeHeaders.RowHeadersCustomOnly || includeHeaders == IncludeHeaders.BothCustomOnly;
                int rowOff = 0, colOff = rowHeaders ? s.HeaderColAxis.Count : 0;
                if (colHeaders)
                {
                    for (int hr = 0; hr < s.HeaderRowAxis.Count; hr++)
                    {
                        var xr = xs.CreateRow(hr);
                        for (int c = 0; c < s.ColumnCount; c++)
                        {
                            var d = s.HeaderData.Peek(hr, c);   // custom (set) header texts only
                            if (d?.Value != null) xr.CreateCell(c + colOff).SetCellValue(Convert.ToString(d.Value));
                        }
                    }
                    rowOff = s.HeaderRowAxis.Count;
                }
                for (int r = 0; r < s.RowCount; r++)
                {
                    IRow xr = null;
                    if (rowHeaders)
                        for (int hc = 0; hc < s.HeaderColAxis.Count; hc++)
                        {
                            var d = s.RowHeaderData.Peek(r, hc);
                            if (d?.Value != null) (xr ?? (xr = xs.CreateRow(r + rowOff))).CreateCell(hc).SetCellValue(Convert.ToString(d.Value));
                        }
                    for (int c = 0; c < s.ColumnCount; c++)
                    {
                        object v = s.GetValue(r, c);
                        if (v == null || v is string str && str.Length == 0) continue;
                        var cell = (xr ?? (xr = xs.CreateRow(r + rowOff))).CreateCell(c + colOff);
                        if (v is bool b) cell.SetCellValue(b);
                        else if (v is DateTime dt) { cell.SetCellValue(dt); cell.CellStyle = dateStyle; }
                        else if (v is string sv) cell.SetCellValue(s.EffectiveType(r, c) is CellType.RichTextCellType ? s.GetText(r, c) : sv);
                        else if (CellType.BaseCellType.TryNumber(v, out double num)) cell.SetCellValue(num);
                        else cell.SetCellValue(s.GetText(r, c));
                    }
                }
                for (int c = 0; c < s.ColumnCount; c++)
                    xs.SetColumnWidth(c + colOff, Math.Min(255 * 256, (int)(s.ColAxis.SizeOf(c) / 7f * 256)));
            }
            using (var fs = new FileStream(fileName, FileMode.Create, FileAccess.Write)) wb.Write(fs);
            return true;
        }

        /// <summary>Loads an .xls or .xlsx workbook: one sheet per worksheet, with its values.</summary>
        public bool OpenExcel(string fileName)
        {
            EndEdit(false);
            IWorkbook wb;
            using (var fs = new FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)) wb = WorkbookFactory.Create(fs);
            var loaded = new List<SheetView>();
            for (int i = 0; i < wb.NumberOfSheets; i++)
            {
                var xs = wb.GetSheetAt(i);
                var s = new SheetView { SheetName = xs.SheetName };
                int rows = xs.LastRowNum + 1, cols = 0;
                for (int r = xs.FirstRowNum; r <= xs.LastRowNum; r++) { var xr = xs.GetRow(r); if (xr != null) cols = Math.Max(cols, xr.LastCellNum); }
                s.RowCount = Math.Max(rows, 1);
                s.ColumnCount = Math.Max(cols, 1);
                for (int r = xs.FirstRowNum; r <= xs.LastRowNum; r++)
                {
                    var xr = xs.GetRow(r);
                    if (xr == null) continue;
                    foreach (var cell in xr.Cells)
                    {
                        object v = CellValue(cell, cell.CellType == NPOI.SS.UserModel.CellType.Formula ? cell.CachedFormulaResultType : cell.CellType);
                        if (v != null) s.Data.Get(r, cell.ColumnIndex).Value = v;
                    }
                }
                for (int c = 0; c < s.ColumnCount; c++)
                    if (!xs.IsColumnHidden(c)) s.ColAxis.Get(c).Size = (float)Math.Max(20, xs.GetColumnWidth(c) / 256.0 * 7.0);
                loaded.Add(s);
            }
            sheets.Clear();
            foreach (var s in loaded) sheets.Add(s);
            activeSheetIndex = 0;
            topRow = leftCol = 0;
            LayoutScrollBars();
            Invalidate();
            return true;
        }

        private static object CellValue(ICell cell, NPOI.SS.UserModel.CellType type)
        {
            switch (type)
            {
                case NPOI.SS.UserModel.CellType.Numeric:
                    if (DateUtil.IsCellDateFormatted(cell)) return cell.DateCellValue;
                    return cell.NumericCellValue;
                case NPOI.SS.UserModel.CellType.String: return cell.StringCellValue;
                case NPOI.SS.UserModel.CellType.Boolean: return cell.BooleanCellValue;
                default: return null;
            }
        }

        // ---- printing ----
        /// <summary>Prints a sheet as its PrintInfo says (print dialog, preview, margins, orientation, paper, page range).</summary>
        public void PrintSheet(int sheetIndex)
        {
            EndEdit(true);
            if (sheetIndex < 0 || sheetIndex >= sheets.Count) return;
            var s = sheets[sheetIndex];
            var pi = s.PrintInfo;
            using (var doc = new PrintDocument())
            {
                doc.DocumentName = string.IsNullOrEmpty(pi.JobName) ? s.SheetName : pi.JobName;
                if (!string.IsNullOrEmpty(pi.Printer)) doc.PrinterSettings.PrinterName = pi.Printer;
                if (pi.Orientation != PrintOrientation.Auto) doc.DefaultPageSettings.Landscape = pi.Orientation == PrintOrientation.Landscape;
                if (pi.PaperSize != null) doc.DefaultPageSettings.PaperSize = pi.PaperSize;
                doc.DefaultPageSettings.Margins = new Margins(Math.Max(0, pi.Margin.Left), Math.Max(0, pi.Margin.Left), Math.Max(0, pi.Margin.Top), Math.Max(0, pi.Margin.Top));
                var pager = new SheetPrinter(s, Font);
                doc.BeginPrint += (o, e) => pager.Begin(e.PrintAction == PrintAction.PrintToPreview);
                doc.PrintPage += (o, e) => pager.PrintPage(e);
                if (pi.ShowPrintDialog)
                {
                    using (var dlg = new PrintDialog { Document = doc, UseEXDialog = true, AllowSomePages = true })
                    {
                        if (pi.PrintType == PrintType.PageRange) { doc.PrinterSettings.PrintRange = PrintRange.SomePages; doc.PrinterSettings.FromPage = pi.PageStart; doc.PrinterSettings.ToPage = pi.PageEnd; }
                        if (dlg.ShowDialog(FindForm()) != DialogResult.OK) return;
                    }
                }
                else if (pi.PrintType == PrintType.PageRange)
                {
                    doc.PrinterSettings.PrintRange = PrintRange.SomePages;
                    doc.PrinterSettings.FromPage = pi.PageStart;
                    doc.PrinterSettings.ToPage = pi.PageEnd;
                }
                if (pi.Preview)
                    using (var pv = new PrintPreviewDialog { Document = doc, Width = 800, Height = 600 }) pv.ShowDialog(FindForm());
                else doc.Print();
            }
        }

        /// <summary>Lays a sheet out on pages: rows flow down, columns that don't fit go to later pages.</summary>
        private sealed class SheetPrinter
        {
            private readonly SheetView s;
            private readonly Font font;
            private int page, nextRow, nextCol;

            public SheetPrinter(SheetView sheet, Font font) { s = sheet; this.font = font; }

            public void Begin(bool preview) { page = 0; nextRow = 0; nextCol = 0; }

            private string Expand(string text, int pageNo, out StringAlignment align)
            {
                align = StringAlignment.Center;
                if (string.IsNullOrEmpty(text)) return "";
                if (text.Contains("/l")) align = StringAlignment.Near;
                if (text.Contains("/r")) align = StringAlignment.Far;
                // In this stub the /pc code is simply deleted, so no total page count is printed,
                // unlike Spread, where /pc in a header or footer prints the page count; /c is also
                // deleted here, and centering comes only from the default alignment set above.
                return text.Replace("/pc", "").Replace("/p", pageNo.ToString()).Replace("/n", "\n").Replace("/c", "").Replace("/l", "").Replace("/r", "");
            }

            public void PrintPage(PrintPageEventArgs e)
            {
                var pi = s.PrintInfo;
                var g = e.Graphics;
                var area = e.MarginBounds;
                page++;
                var ps = e.PageSettings.PrinterSettings;
                bool someOnly = ps.PrintRange == PrintRange.SomePages && ps.FromPage > 0;

                // skip the pages before the range without drawing them
                while (someOnly && page < ps.FromPage)
                {
                    if (!Layout(g, area, false)) { e.HasMorePages = false; return; }
                    page++;
                }

                int top = area.Top;
                using (var hf = new Font(font.FontFamily, font.Size + 2, FontStyle.Bold))
                {
                    string header = Expand(pi.Header, page, out StringAlignment ha);
                    if (header.Length > 0)
                    {
                        var sz = g.MeasureString(header, hf, area.Width);
                        using (var sf = new StringFormat { Alignment = ha }) g.DrawString(header, hf, Brushes.Black, new RectangleF(area.Left, top, area.Width, sz.Height), sf);
                        top += (int)sz.Height + 6;
                    }
                }
                string footer = Expand(pi.Footer, page, out StringAlignment fa);
                int bottom = area.Bottom;
                if (footer.Length > 0)
                {
                    var sz = g.MeasureString(footer, font, area.Width);
                    bottom -= (int)sz.Height + 4;
                    using (var sf = new StringFormat { Alignment = fa }) g.DrawString(footer, font, Brushes.Black, new RectangleF(area.Left, bottom + 4, area.Width, sz.Height), sf);
                }
                bool more = Layout(g, Rectangle.FromLTRB(area.Left, top, area.Right, bottom), true);
                e.HasMorePages = more && !(someOnly && page >= ps.ToPage);
            }

            /// <summary>Draws (or only measures) one page of cells; false when the sheet is done.</summary>
            private bool Layout(Graphics g, Rectangle area, bool draw)
            {
                var pi = s.PrintInfo;
                var cols = new List<int>();
                float scale = 1f;
                int used = 0;
                int lastCol = UsedColumns();
                for (int c = nextCol; c < lastCol; c++)
                {
                    int w = (int)s.ColAxis.SizeOf(c);
                    if (w <= 0) continue;
                    if (used + w > area.Width && cols.Count > 0 && !pi.UseSmartPrint) break;
                    cols.Add(c); used += w;
                }
                if (pi.UseSmartPrint && used > area.Width) scale = area.Width / (float)used;
                int lastRow = pi.UseMax ? Math.Max(s.NonEmptyRowCount, 1) : s.RowCount;
                float y = area.Top;
                int r = nextRow;
                if (draw && s.ColumnHeader.Visible && cols.Count > 0)
                    for (int hr = 0; hr < s.HeaderRowAxis.Count; hr++)
                    {
                        float h = s.HeaderRowAxis.SizeOf(hr) * scale, x = area.Left;
                        foreach (int c in cols)
                        {
                            float w = s.ColAxis.SizeOf(c) * scale;
                            var rc = new RectangleF(x, y, w, h);
                            if (pi.ShowColor) g.FillRectangle(Brushes.Gainsboro, rc);
                            if (pi.ShowBorder) g.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width, rc.Height);
                            using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                                g.DrawString(s.HeaderText(hr, c), font, Brushes.Black, rc, sf);
                            x += w;
                        }
                        y += h;
                    }
                for (; r < lastRow; r++)
                {
                    float h = s.RowAxis.SizeOf(r) * scale;
                    if (h <= 0) continue;
                    if (y + h > area.Bottom && r > nextRow) break;
                    float x = area.Left;
                    foreach (int c in cols)
                    {
                        float w = s.ColAxis.SizeOf(c) * scale;
                        if (draw)
                        {
                            var rc = new RectangleF(x, y, w, h);
                            var d = s.Data.Peek(r, c);
                            if (pi.ShowColor && d != null && !d.BackColor.IsEmpty) using (var b = new SolidBrush(d.BackColor)) g.FillRectangle(b, rc);
                            if (pi.ShowBorder) g.DrawRectangle(Pens.LightGray, rc.X, rc.Y, rc.Width, rc.Height);
                            var type = s.EffectiveType(r, c);
                            string text = type is CellType.ButtonCellType ? "" : s.GetText(r, c);
                            var h2 = d?.HAlign ?? s.ColAxis.Peek(c)?.HAlign ?? CellHorizontalAlignment.General;
                            if (h2 == CellHorizontalAlignment.General) h2 = type.DefaultAlignment(s.GetValue(r, c));
                            var f = d?.Font ?? s.RowAxis.Peek(r)?.Font ?? s.ColAxis.Peek(c)?.Font ?? font;
                            using (var sf = new StringFormat { Alignment = h2 == CellHorizontalAlignment.Right ? StringAlignment.Far : h2 == CellHorizontalAlignment.Center ? StringAlignment.Center : StringAlignment.Near, LineAlignment = StringAlignment.Center })
                            using (var fs = scale < 1 ? new Font(f.FontFamily, Math.Max(4, f.Size * scale), f.Style) : null)
                            {
                                if (!type.Wrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
                                Color fc = pi.ShowColor && d != null && !d.ForeColor.IsEmpty ? d.ForeColor : Color.Black;
                                using (var b = new SolidBrush(fc)) g.DrawString(text, fs ?? f, b, RectangleF.Inflate(rc, -2, 0), sf);
                            }
                        }
                        x += w;
                    }
                    y += h;
                }
                if (r < lastRow) { nextRow = r; return true; }
                int nc = nextCol + Math.Max(1, cols.Count == 0 ? 1 : cols[cols.Count - 1] - nextCol + 1);
                if (!pi.UseSmartPrint && nc < lastCol) { nextCol = nc; nextRow = 0; return true; }
                return false;
            }

            private int UsedColumns() => s.PrintInfo.UseMax ? Math.Max(1, s.NonEmptyColumnCount) : s.ColumnCount;
        }
    }
}
