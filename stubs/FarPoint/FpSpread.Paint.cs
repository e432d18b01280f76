// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// layout and painting of the active sheet (headers, cells, colours, fonts, borders, spans).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;

namespace FarPoint.Win.Spread
{
    public partial class FpSpread
    {
        /// <summary>Positions of the rows or columns on screen for one paint.</summary>
        private sealed class Band
        {
            public int Start;            // where the data area starts (after the header)
            public int End;              // where the data area ends
            public readonly List<int> Index = new List<int>();
            public readonly List<int> Pos = new List<int>();
            public readonly List<int> Size = new List<int>();
            public int Frozen, First;    // frozen count and first scrolled index
            public Func<int, int> SizeOf;

            /// <summary>Screen position of any index (also off screen), relative to the scrolled layout.</summary>
            public int PosOf(int i)
            {
                int p = Start;
                if (i < Frozen) { for (int k = 0; k < i; k++) p += SizeOf(k); return p; }
                for (int k = 0; k < Frozen; k++) p += SizeOf(k);
                if (i >= First) { for (int k = First; k < i; k++) p += SizeOf(k); }
                else { for (int k = i; k < First; k++) p -= SizeOf(k); }
                return p;
            }
        }

        private Band rowsBand, colsBand;
        private int headerW, headerH;

        private Rectangle Inner
        {
            get
            {
                int b = borderStyle == BorderStyle.None ? 0 : borderStyle == BorderStyle.FixedSingle ? 1 : 2;
                int w = ClientSize.Width - 2 * b - (vbar.Visible ? vbar.Width : 0);
                int h = ClientSize.Height - 2 * b - (hbar.Visible ? hbar.Height : 0);
                return new Rectangle(b, b, Math.Max(0, w), Math.Max(0, h));
            }
        }

        private void ComputeLayout()
        {
            var s = ActiveSheet;
            rowsBand = new Band(); colsBand = new Band();
            headerW = headerH = 0;
            if (s == null) return;
            var inner = Inner;
            if (s.RowHeader.Visible) for (int i = 0; i < s.HeaderColAxis.Count; i++) headerW += (int)s.HeaderColAxis.SizeOf(i);
            if (s.ColumnHeader.Visible) for (int i = 0; i < s.HeaderRowAxis.Count; i++) headerH += (int)s.HeaderRowAxis.SizeOf(i);
            Fill(colsBand, inner.Left + headerW, inner.Right, s.ColumnCount, Math.Min(s.FrozenColumnCount, s.ColumnCount), leftCol, i => (int)s.ColAxis.SizeOf(i));
            Fill(rowsBand, inner.Top + headerH, inner.Bottom, s.RowCount, Math.Min(s.FrozenRowCount, s.RowCount), topRow, i => (int)s.RowAxis.SizeOf(i));
        }

        private static void Fill(Band b, int start, int end, int count, int frozen, int first, Func<int, int> size)
        {
            b.Start = start; b.End = end; b.Frozen = frozen; b.First = Math.Max(first, frozen); b.SizeOf = size;
            int p = start;
            for (int i = 0; i < frozen && p < end; i++) p = Add(b, i, p, size(i));
            for (int i = b.First; i < count && p < end; i++) p = Add(b, i, p, size(i));
        }

        private static int Add(Band b, int i, int p, int sz)
        {
            if (sz > 0) { b.Index.Add(i); b.Pos.Add(p); b.Size.Add(sz); }
            return p + sz;
        }

        // ---- scroll bars ----
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            LayoutScrollBars();
        }

        private void LayoutScrollBars()
        {
            var s = ActiveSheet;
            if (s == null || initDepth > 0) return;
            layoutDirty = false;
            topRow = Math.Max(0, Math.Min(topRow, Math.Max(0, s.RowCount - 1)));
            leftCol = Math.Max(0, Math.Min(leftCol, Math.Max(0, s.ColumnCount - 1)));
            int b = borderStyle == BorderStyle.None ? 0 : borderStyle == BorderStyle.FixedSingle ? 1 : 2;
            int totalW = 0, totalH = 0;
            for (int i = 0; i < s.ColumnCount; i++) totalW += (int)s.ColAxis.SizeOf(i);
            for (int i = 0; i < s.RowCount; i++) totalH += (int)s.RowAxis.SizeOf(i);
            int hw = 0, hh = 0;
            if (s.RowHeader.Visible) for (int i = 0; i < s.HeaderColAxis.Count; i++) hw += (int)s.HeaderColAxis.SizeOf(i);
            if (s.ColumnHeader.Visible) for (int i = 0; i < s.HeaderRowAxis.Count; i++) hh += (int)s.HeaderRowAxis.SizeOf(i);
            int availW = ClientSize.Width - 2 * b - hw, availH = ClientSize.Height - 2 * b - hh;
            bool needV = VerticalScrollBarPolicy == ScrollBarPolicy.Always || (VerticalScrollBarPolicy == ScrollBarPolicy.AsNeeded && (totalH > availH || topRow > 0));
            bool needH = HorizontalScrollBarPolicy == ScrollBarPolicy.Always || (HorizontalScrollBarPolicy == ScrollBarPolicy.AsNeeded && (totalW > availW - (needV ? vbar.Width : 0) || leftCol > 0));
            if (!needV && VerticalScrollBarPolicy == ScrollBarPolicy.AsNeeded && needH && totalH > availH - hbar.Height) needV = true;
            vbar.Visible = needV; hbar.Visible = needH;
            int hbarH = needH ? SystemInformation.HorizontalScrollBarHeight : 0;
            int vbarW = needV ? SystemInformation.VerticalScrollBarWidth : 0;
            if (needV)
            {
                vbar.SetBounds(ClientSize.Width - b - vbarW, b, vbarW, Math.Max(0, ClientSize.Height - 2 * b - hbarH));
                vbar.Minimum = 0; vbar.Maximum = Math.Max(0, s.RowCount - 1); vbar.LargeChange = Math.Max(1, availH / 20); vbar.SmallChange = 1;
                vbar.Value = Math.Min(topRow, vbar.Maximum);
            }
            if (needH)
            {
                hbar.SetBounds(b, ClientSize.Height - b - hbarH, Math.Max(0, ClientSize.Width - 2 * b - vbarW), hbarH);
                hbar.Minimum = 0; hbar.Maximum = Math.Max(0, s.ColumnCount - 1); hbar.LargeChange = Math.Max(1, availW / 60); hbar.SmallChange = 1;
                hbar.Value = Math.Min(leftCol, hbar.Maximum);
            }
        }

        internal void EnsureVisible(int row, int col)
        {
            var s = ActiveSheet;
            if (s == null || row < 0 || col < 0) return;
            if (layoutDirty) LayoutScrollBars();
            ComputeLayout();
            if (row >= s.FrozenRowCount)
            {
                if (row < rowsBand.First) topRow = row;
                else
                {
                    int y = rowsBand.PosOf(row) + (int)s.RowAxis.SizeOf(row);
                    while (y > rowsBand.End && topRow < row) { y -= (int)s.RowAxis.SizeOf(Math.Max(topRow, s.FrozenRowCount)); topRow = Math.Max(topRow, s.FrozenRowCount) + 1; }
                }
            }
            if (col >= s.FrozenColumnCount)
            {
                if (col < colsBand.First) leftCol = col;
                else
                {
                    int x = colsBand.PosOf(col) + (int)s.ColAxis.SizeOf(col);
                    while (x > colsBand.End && leftCol < col) { x -= (int)s.ColAxis.SizeOf(Math.Max(leftCol, s.FrozenColumnCount)); leftCol = Math.Max(leftCol, s.FrozenColumnCount) + 1; }
                }
            }
            LayoutScrollBars();
            Invalidate();
        }

        // ---- geometry of cells ----
        internal Rectangle CellRect(int row, int col)
        {
            var s = ActiveSheet;
            int x = colsBand.PosOf(col), y = rowsBand.PosOf(row);
            var d = s.Data.Peek(row, col);
            int w = 0, h = 0;
            int cs = d?.ColumnSpan ?? 1, rs = d?.RowSpan ?? 1;
            for (int k = 0; k < cs && col + k < s.ColumnCount; k++) w += (int)s.ColAxis.SizeOf(col + k);
            for (int k = 0; k < rs && row + k < s.RowCount; k++) h += (int)s.RowAxis.SizeOf(row + k);
            return new Rectangle(x, y, w, h);
        }

        /// <summary>Maps each cell covered by a span to the cell that starts the span.</summary>
        private static Dictionary<long, Point> SpanCover(CellStore store, int rowCount, int colCount)
        {
            var cover = new Dictionary<long, Point>();
            foreach (var kv in store.All())
            {
                var d = kv.Value;
                if (d.RowSpan <= 1 && d.ColumnSpan <= 1) continue;
                for (int r = kv.Key.Y; r < kv.Key.Y + d.RowSpan && r < rowCount; r++)
                    for (int c = kv.Key.X; c < kv.Key.X + d.ColumnSpan && c < colCount; c++)
                        if (r != kv.Key.Y || c != kv.Key.X) cover[((long)r << 32) | (uint)c] = kv.Key;
            }
            return cover;
        }

        // ---- painting ----
        protected override void OnPaint(PaintEventArgs pe)
        {
            var g = pe.Graphics;
            var s = ActiveSheet;
            if (s == null) { g.Clear(BackColor); return; }
            if (layoutDirty) LayoutScrollBars();
            ComputeLayout();
            var inner = Inner;
            using (var gray = new SolidBrush(s.GrayAreaBackColor.IsEmpty ? SystemColors.ControlDark : s.GrayAreaBackColor)) g.FillRectangle(gray, inner);
            var clip = g.Clip;
            g.SetClip(inner);

            var cover = SpanCover(s.Data, s.RowCount, s.ColumnCount);
            var skin = s.ActiveSkin;
            Color defaultBack = !s.DefaultStyle.BackColor.IsEmpty ? s.DefaultStyle.BackColor : skin != null && !skin.CellBackColor.IsEmpty ? skin.CellBackColor : SystemColors.Window;
            Color gridColor = skin != null && !skin.GridLineColor.IsEmpty ? skin.GridLineColor : Color.LightGray;
            var painted = new HashSet<long>();

            // data area
            var dataClip = Rectangle.FromLTRB(colsBand.Start, rowsBand.Start, inner.Right, inner.Bottom);
            g.SetClip(dataClip);
            for (int ri = 0; ri < rowsBand.Index.Count; ri++)
                for (int ci = 0; ci < colsBand.Index.Count; ci++)
                {
                    int r = rowsBand.Index[ri], c = colsBand.Index[ci];
                    long key = ((long)r << 32) | (uint)c;
                    if (cover.TryGetValue(key, out Point a)) { r = a.Y; c = a.X; key = ((long)r << 32) | (uint)c; }
                    if (!painted.Add(key)) continue;
                    PaintCell(g, s, r, c, CellRect(r, c), defaultBack, gridColor);
                }

            // active cell
            if (s.ActiveRowIndex >= 0 && s.ActiveColumnIndex >= 0 && s.OperationMode != OperationMode.SingleSelect && s.OperationMode != OperationMode.RowMode)
            {
                int ar = s.ActiveRowIndex, ac = s.ActiveColumnIndex;
                if (cover.TryGetValue(((long)ar << 32) | (uint)ac, out Point a)) { ar = a.Y; ac = a.X; }
                var rc = CellRect(ar, ac);
                using (var p = new Pen(Focused || ContainsFocus ? Color.Black : Color.DimGray, 2)) g.DrawRectangle(p, rc.X + 1, rc.Y + 1, rc.Width - 2, rc.Height - 2);
            }

            // column header
            Color hdrBack = !s.ColumnHeader.DefaultStyle.BackColor.IsEmpty ? s.ColumnHeader.DefaultStyle.BackColor : skin != null && !skin.HeaderBackColor.IsEmpty ? skin.HeaderBackColor : SystemColors.Control;
            if (headerH > 0)
            {
                g.SetClip(Rectangle.FromLTRB(colsBand.Start, inner.Top, inner.Right, inner.Top + headerH));
                var hcover = SpanCover(s.HeaderData, s.HeaderRowAxis.Count, s.ColumnCount);
                var hp = new HashSet<long>();
                for (int hr = 0; hr < s.HeaderRowAxis.Count; hr++)
                {
                    for (int ci = 0; ci < colsBand.Index.Count; ci++)
                    {
                        int r = hr, c = colsBand.Index[ci];
                        long key = ((long)r << 32) | (uint)c;
                        if (hcover.TryGetValue(key, out Point a)) { r = a.Y; c = a.X; key = ((long)r << 32) | (uint)c; }
                        if (!hp.Add(key)) continue;
                        var d = s.HeaderData.Peek(r, c);
                        int x = colsBand.PosOf(c), yy = inner.Top;
                        for (int k = 0; k < r; k++) yy += (int)s.HeaderRowAxis.SizeOf(k);
                        int w = 0, h = 0;
                        for (int k = 0; k < (d?.ColumnSpan ?? 1) && c + k < s.ColumnCount; k++) w += (int)s.ColAxis.SizeOf(c + k);
                        for (int k = 0; k < (d?.RowSpan ?? 1) && r + k < s.HeaderRowAxis.Count; k++) h += (int)s.HeaderRowAxis.SizeOf(r + k);
                        bool sel = s.ActiveColumnIndex >= c && s.ActiveColumnIndex < c + (d?.ColumnSpan ?? 1);
                        PaintHeader(g, new Rectangle(x, yy, w, h), s.HeaderText(r, c), d, hdrBack, sel && Focused);
                    }
                }
            }

            // row header
            Color rhBack = !s.RowHeader.DefaultStyle.BackColor.IsEmpty ? s.RowHeader.DefaultStyle.BackColor : hdrBack;
            if (headerW > 0)
            {
                g.SetClip(Rectangle.FromLTRB(inner.Left, rowsBand.Start, inner.Left + headerW, inner.Bottom));
                for (int ri = 0; ri < rowsBand.Index.Count; ri++)
                {
                    int r = rowsBand.Index[ri];
                    int x = inner.Left;
                    for (int hc = 0; hc < s.HeaderColAxis.Count; hc++)
                    {
                        int w = (int)s.HeaderColAxis.SizeOf(hc);
                        if (w > 0) PaintHeader(g, new Rectangle(x, rowsBand.Pos[ri], w, rowsBand.Size[ri]), s.RowHeaderText(r, hc), s.RowHeaderData.Peek(r, hc), rhBack, r == s.ActiveRowIndex && Focused);
                        x += w;
                    }
                }
            }

            // corner
            if (headerW > 0 && headerH > 0)
            {
                g.SetClip(inner);
                var corner = new Rectangle(inner.Left, inner.Top, headerW, headerH);
                using (var br = new SolidBrush(!s.SheetCornerStyle.BackColor.IsEmpty ? s.SheetCornerStyle.BackColor : hdrBack)) g.FillRectangle(br, corner);
                ControlPaint.DrawBorder3D(g, corner, Border3DStyle.RaisedInner);
            }

            g.Clip = clip;
            if (borderStyle == BorderStyle.FixedSingle) ControlPaint.DrawBorder(g, ClientRectangle, Color.Black, ButtonBorderStyle.Solid);
            else if (borderStyle == BorderStyle.Fixed3D) ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken);
            if (vbar.Visible && hbar.Visible)
                using (var br = new SolidBrush(SystemColors.Control)) g.FillRectangle(br, vbar.Left, hbar.Top, vbar.Width, hbar.Height);
        }

        private void PaintHeader(Graphics g, Rectangle rc, string text, CellData d, Color back, bool highlight)
        {
            if (rc.Width <= 0 || rc.Height <= 0) return;
            Color bc = d != null && !d.BackColor.IsEmpty ? d.BackColor : back;
            if (highlight) bc = Color.FromArgb(bc.R * 7 / 8, bc.G * 7 / 8, bc.B * 15 / 16);
            using (var br = new SolidBrush(bc)) g.FillRectangle(br, rc);
            ControlPaint.DrawBorder3D(g, rc, Border3DStyle.RaisedInner);
            if (string.IsNullOrEmpty(text)) return;
            var font = d?.Font ?? Font;
            using (var sf = Format(d?.HAlign == CellHorizontalAlignment.Left ? CellHorizontalAlignment.Left : d?.HAlign == CellHorizontalAlignment.Right ? CellHorizontalAlignment.Right : CellHorizontalAlignment.Center,
                d?.VAlign ?? CellVerticalAlignment.Center, true))
            using (var br = new SolidBrush(d != null && !d.ForeColor.IsEmpty ? d.ForeColor : SystemColors.ControlText))
                g.DrawString(text, font, br, Rectangle.Inflate(rc, -2, -1), sf);
        }

        private static StringFormat Format(CellHorizontalAlignment h, CellVerticalAlignment v, bool wrap)
        {
            var sf = new StringFormat();
            sf.Alignment = h == CellHorizontalAlignment.Right ? StringAlignment.Far : h == CellHorizontalAlignment.Center ? StringAlignment.Center : StringAlignment.Near;
            sf.LineAlignment = v == CellVerticalAlignment.Top ? StringAlignment.Near : v == CellVerticalAlignment.Center ? StringAlignment.Center : StringAlignment.Far;
            sf.Trimming = StringTrimming.None;
            if (!wrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            return sf;
        }

        private void PaintCell(Graphics g, SheetView s, int r, int c, Rectangle rc, Color defaultBack, Color gridColor)
        {
            if (rc.Width <= 0 || rc.Height <= 0) return;
            var d = s.Data.Peek(r, c);
            var rowD = s.RowAxis.Peek(r);
            var colD = s.ColAxis.Peek(c);
            var type = s.EffectiveType(r, c);

            Color back = d != null && !d.BackColor.IsEmpty ? d.BackColor
                : rowD != null && !rowD.BackColor.IsEmpty ? rowD.BackColor
                : colD != null && !colD.BackColor.IsEmpty ? colD.BackColor
                : !s.LockBackColor.IsEmpty && s.Protect && s.IsLocked(r, c) ? s.LockBackColor
                : defaultBack;
            using (var br = new SolidBrush(back)) g.FillRectangle(br, rc);
            bool selected = s.IsSelected(r, c) && !(r == s.ActiveRowIndex && c == s.ActiveColumnIndex && s.Selections.Count == 1 && s.Selections[0].Width == 1 && s.Selections[0].Height == 1);
            if (selected) using (var br = new SolidBrush(Color.FromArgb(70, SystemColors.Highlight))) g.FillRectangle(br, rc);

            // grid lines (right and bottom edges)
            if (s.VerticalGridLine == null || s.VerticalGridLine.Type != GridLineType.None)
                using (var p = new Pen(s.VerticalGridLine?.Color ?? gridColor)) g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
            // Here, as with the vertical line just above, any grid line type other than None is
            // drawn as a plain one-pixel line in its colour, so Raised and Lowered look the same
            // as Flat. FarPoint Spread draws those two types with a three-dimensional look.
            if (s.HorizontalGridLine == null || s.HorizontalGridLine.Type != GridLineType.None)
                using (var p = new Pen(s.HorizontalGridLine?.Color ?? gridColor)) g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
            var border = d?.Border ?? rowD?.Border ?? colD?.Border;
            border?.Draw(g, rc);

            Font font = d?.Font ?? rowD?.Font ?? colD?.Font ?? s.DefaultStyle.Font ?? Font;
            Color fore = d != null && !d.ForeColor.IsEmpty ? d.ForeColor : colD != null && !colD.ForeColor.IsEmpty ? colD.ForeColor : rowD != null && !rowD.ForeColor.IsEmpty ? rowD.ForeColor : SystemColors.WindowText;
            var inner = Rectangle.Inflate(rc, -2, -1);

            if (type is ButtonCellType bt)
            {
                var buttonRect = Rectangle.Inflate(rc, -1, -1);
                using (var b = new SolidBrush(bt.ButtonColor.IsEmpty ? SystemColors.Control : bt.ButtonColor)) g.FillRectangle(b, buttonRect);
                ControlPaint.DrawBorder3D(g, buttonRect, Border3DStyle.Raised);
                using (var sf = Format(CellHorizontalAlignment.Center, CellVerticalAlignment.Center, false))
                using (var b = new SolidBrush(bt.TextColor.IsEmpty ? SystemColors.ControlText : bt.TextColor))
                    g.DrawString(bt.Text ?? "", font, b, buttonRect, sf);
            }
            else if (type is CheckBoxCellType)
            {
                int sz = Math.Min(13, Math.Min(rc.Width, rc.Height) - 2);
                if (sz > 2)
                    ControlPaint.DrawCheckBox(g, rc.Left + (rc.Width - sz) / 2, rc.Top + (rc.Height - sz) / 2, sz, sz,
                        CheckBoxCellType.IsChecked(s.GetValue(r, c)) ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
            }
            else if (!(editor != null && editor.Visible && r == editRow && c == editCol))
            {
                string text = s.GetText(r, c);
                if (type is ComboBoxCellType && r == s.ActiveRowIndex && c == s.ActiveColumnIndex && s.CanEdit(r, c))
                {
                    var btn = ComboButtonRect(rc, (ComboBoxCellType)type);
                    ControlPaint.DrawComboButton(g, btn, ButtonState.Flat);
                    if (((ComboBoxCellType)type).ButtonAlign == ButtonAlign.Left) inner = Rectangle.FromLTRB(btn.Right + 1, inner.Top, inner.Right, inner.Bottom);
                    else inner = Rectangle.FromLTRB(inner.Left, inner.Top, btn.Left - 1, inner.Bottom);
                }
                if (!string.IsNullOrEmpty(text))
                {
                    var h = d?.HAlign ?? colD?.HAlign ?? CellHorizontalAlignment.General;
                    if (h == CellHorizontalAlignment.General) h = type.DefaultAlignment(s.GetValue(r, c));
                    var v = d?.VAlign ?? rowD?.VAlign ?? colD?.VAlign ?? CellVerticalAlignment.General;
                    if (v == CellVerticalAlignment.General) v = CellVerticalAlignment.Bottom;
                    using (var sf = Format(h, v, type.Wrap))
                    using (var b = new SolidBrush(fore))
                        g.DrawString(text, font, b, inner, sf);
                }
            }

            if (d != null && !string.IsNullOrEmpty(d.Note))
                using (var b = new SolidBrush(d.NoteIndicatorColor.IsEmpty ? Color.Red : d.NoteIndicatorColor))
                    g.FillPolygon(b, new[] { new Point(rc.Right - 7, rc.Top), new Point(rc.Right - 1, rc.Top), new Point(rc.Right - 1, rc.Top + 6) });
        }

        private static Rectangle ComboButtonRect(Rectangle rc, ComboBoxCellType t)
        {
            int w = Math.Min(16, rc.Width / 2);
            return t.ButtonAlign == ButtonAlign.Left ? new Rectangle(rc.Left + 1, rc.Top + 1, w, rc.Height - 3) : new Rectangle(rc.Right - w - 2, rc.Top + 1, w, rc.Height - 3);
        }
    }
}
