// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// mouse and keyboard handling, the cell editors and the events a user's actions raise.
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;

namespace FarPoint.Win.Spread
{
    public partial class FpSpread
    {
        private enum Hit { None, Cell, ColumnHeader, RowHeader, Corner }

        private Hit HitTest(Point pt, out int row, out int col)
        {
            row = col = -1;
            var s = ActiveSheet;
            if (s == null) return Hit.None;
            ComputeLayout();
            var inner = Inner;
            if (!inner.Contains(pt)) return Hit.None;
            for (int i = 0; i < colsBand.Index.Count; i++) if (pt.X >= colsBand.Pos[i] && pt.X < colsBand.Pos[i] + colsBand.Size[i]) col = colsBand.Index[i];
            for (int i = 0; i < rowsBand.Index.Count; i++) if (pt.Y >= rowsBand.Pos[i] && pt.Y < rowsBand.Pos[i] + rowsBand.Size[i]) row = rowsBand.Index[i];
            bool inColHdr = pt.Y < rowsBand.Start, inRowHdr = pt.X < colsBand.Start;
            if (inColHdr && inRowHdr) return Hit.Corner;
            if (inColHdr) return col >= 0 ? Hit.ColumnHeader : Hit.None;
            if (inRowHdr) return row >= 0 ? Hit.RowHeader : Hit.None;
            if (row < 0 || col < 0) return Hit.None;
            // a click on a spanned cell belongs to the span's first cell
            foreach (var kv in SpanCoverOf(s))
                if (kv.Key == (((long)row << 32) | (uint)col)) { row = kv.Value.Y; col = kv.Value.X; break; }
            return Hit.Cell;
        }

        private System.Collections.Generic.Dictionary<long, Point> SpanCoverOf(SheetView s) => SpanCover(s.Data, s.RowCount, s.ColumnCount);

        private bool RowSelection(SheetView s) => s.SelectionUnit == Model.SelectionUnit.Row || s.OperationMode == OperationMode.SingleSelect || s.OperationMode == OperationMode.RowMode;

        /// <summary>Makes (row, col) the active cell as a user's action would, raising EnterCell.</summary>
        private void MoveTo(int row, int col, bool extend)
        {
            var s = ActiveSheet;
            if (s == null || row < 0 || col < 0 || row >= s.RowCount || col >= s.ColumnCount) return;
            EndEdit(true);
            bool moved = row != s.ActiveRowIndex || col != s.ActiveColumnIndex;
            if (extend && anchor.X >= 0 && s.SelectionPolicy != Model.SelectionPolicy.Single)
            {
                s.Selections.Clear();
                int r1 = Math.Min(anchor.Y, row), r2 = Math.Max(anchor.Y, row), c1 = Math.Min(anchor.X, col), c2 = Math.Max(anchor.X, col);
                if (RowSelection(s)) { c1 = 0; c2 = s.ColumnCount - 1; }
                s.Selections.Add(Rectangle.FromLTRB(c1, r1, c2 + 1, r2 + 1));
            }
            else
            {
                anchor = new Point(col, row);
                s.Selections.Clear();
                s.Selections.Add(RowSelection(s) ? new Rectangle(0, row, s.ColumnCount, 1) : new Rectangle(col, row, 1, 1));
            }
            s.MoveActive(row, col);
            EnsureVisible(row, col);
            Invalidate();
            if (moved) EnterCell?.Invoke(this, new EnterCellEventArgs(row, col));
        }

        // ---- mouse ----
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!Focused && !(editor != null && editor.ContainsFocus)) Focus();
            var s = ActiveSheet;
            if (s == null) return;
            var hit = HitTest(e.Location, out int row, out int col);
            if (editor != null && editor.Visible && !(hit == Hit.Cell && row == editRow && col == editCol)) EndEdit(true);
            switch (hit)
            {
                case Hit.Cell:
                    // CellClick is raised here only for clicks on data cells, and both header
                    // flags are always false; in Spread, a click on a column or row header also
                    // raises CellClick, with its ColumnHeader or RowHeader flag set.
                    CellClick?.Invoke(this, new CellClickEventArgs(row, col, e.Button, false, false));
                    if (e.Button != MouseButtons.Left && s.IsSelected(row, col)) return;
                    bool wasActive = row == s.ActiveRowIndex && col == s.ActiveColumnIndex;
                    MoveTo(row, col, (ModifierKeys & Keys.Shift) != 0);
                    if (e.Button != MouseButtons.Left) return;
                    dragging = true;
                    var type = s.EffectiveType(row, col);
                    bool usable = Enabled && !(s.Protect && s.IsLocked(row, col)) && s.OperationMode != OperationMode.ReadOnly;
                    if (type is ButtonCellType && usable) ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(row, col, null));
                    else if (type is CheckBoxCellType && usable) ToggleCheck(row, col);
                    else if (type is ComboBoxCellType cb && s.CanEdit(row, col) && (wasActive || ComboButtonRect(CellRect(row, col), cb).Contains(e.Location))) StartEdit(null, false, true);
                    break;
                case Hit.ColumnHeader:
                    if (s.OperationMode == OperationMode.SingleSelect || s.OperationMode == OperationMode.ReadOnly) return;
                    MoveTo(Math.Max(0, topRow < s.RowCount ? Math.Max(s.FrozenRowCount > 0 ? 0 : topRow, 0) : 0), col, false);
                    s.Selections.Clear();
                    s.Selections.Add(new Rectangle(col, 0, 1, s.RowCount));
                    Invalidate();
                    break;
                case Hit.RowHeader:
                    MoveTo(row, s.ActiveColumnIndex < 0 ? 0 : s.ActiveColumnIndex, (ModifierKeys & Keys.Shift) != 0);
                    s.Selections.Clear();
                    s.Selections.Add(new Rectangle(0, row, s.ColumnCount, 1));
                    Invalidate();
                    break;
                case Hit.Corner:
                    s.Selections.Clear();
                    s.Selections.Add(new Rectangle(0, 0, s.ColumnCount, s.RowCount));
                    Invalidate();
                    break;
            }
        }

        private ToolTip noteTip;
        private Point tipCell = new Point(-1, -1);

        /// <summary>A cell's note shows as a tip while the mouse rests on the cell.</summary>
        private void ShowNoteTip(Point location)
        {
            var s = ActiveSheet;
            string note = null;
            var at = new Point(-1, -1);
            if (s != null && HitTest(location, out int row, out int col) == Hit.Cell)
            {
                note = s.Data.Peek(row, col)?.Note;
                at = new Point(col, row);
            }
            if (at == tipCell) return;
            tipCell = at;
            if (noteTip == null) noteTip = new ToolTip();
            if (TextTipAppearance != null)
            {
                noteTip.BackColor = TextTipAppearance.BackColor;
                noteTip.ForeColor = TextTipAppearance.ForeColor;
            }
            noteTip.SetToolTip(this, string.IsNullOrEmpty(note) ? null : note);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (e.Button == MouseButtons.None) ShowNoteTip(e.Location);
            if (!dragging || e.Button != MouseButtons.Left) return;
            var s = ActiveSheet;
            if (s == null || s.SelectionPolicy == Model.SelectionPolicy.Single) return;
            if (HitTest(e.Location, out int row, out int col) != Hit.Cell || anchor.X < 0) return;
            var want = Rectangle.FromLTRB(Math.Min(anchor.X, col), Math.Min(anchor.Y, row), Math.Max(anchor.X, col) + 1, Math.Max(anchor.Y, row) + 1);
            if (RowSelection(s)) want = new Rectangle(0, want.Y, s.ColumnCount, want.Height);
            if (s.Selections.Count == 1 && s.Selections[0] == want) return;
            s.Selections.Clear();
            s.Selections.Add(want);
            Invalidate();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            dragging = false;
            base.OnMouseUp(e);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var s = ActiveSheet;
            if (s == null || HitTest(e.Location, out int row, out int col) != Hit.Cell) return;
            // As with CellClick, this stub raises CellDoubleClick only for data cells; Spread also
            // raises it for header double-clicks and sets the matching header flag.
            CellDoubleClick?.Invoke(this, new CellClickEventArgs(row, col, e.Button, false, false));
            if (ActiveSheet == s && Focused && row == s.ActiveRowIndex && col == s.ActiveColumnIndex && s.CanEdit(row, col) && !(s.EffectiveType(row, col) is ComboBoxCellType))
                StartEdit(null, EditModeReplace, false);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            var s = ActiveSheet;
            if (s == null || !vbar.Visible) return;
            EndEdit(true);
            topRow = Math.Max(0, Math.Min(s.RowCount - 1, topRow - Math.Sign(e.Delta) * 3));
            LayoutScrollBars();
            Invalidate();
        }

        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); Invalidate(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); Invalidate(); }

        private void ToggleCheck(int row, int col)
        {
            var s = ActiveSheet;
            bool now = !CheckBoxCellType.IsChecked(s.GetValue(row, col));
            s.SetValue(row, col, now);
            ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(row, col, null));
            Change?.Invoke(this, new ChangeEventArgs(row, col));
        }

        // ---- keyboard ----
        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Left: case Keys.Right: case Keys.Up: case Keys.Down:
                case Keys.Tab: case Keys.Enter: case Keys.Escape: case Keys.Home: case Keys.End:
                case Keys.PageUp: case Keys.PageDown:
                    return true;
            }
            return base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled) return;
            var s = ActiveSheet;
            if (s == null) return;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            bool shift = e.Shift;
            switch (e.KeyCode)
            {
                case Keys.Tab: TabMove(!shift); e.Handled = true; break;
                case Keys.Enter: MoveBy(1, 0, false); e.Handled = true; break;
                case Keys.Up: MoveBy(-1, 0, shift); e.Handled = true; break;
                case Keys.Down:
                    if (e.Alt && s.EffectiveType(r, c) is ComboBoxCellType && s.CanEdit(r, c)) StartEdit(null, false, true);
                    else MoveBy(1, 0, shift);
                    e.Handled = true; break;
                case Keys.Left: MoveBy(0, -1, shift); e.Handled = true; break;
                case Keys.Right: MoveBy(0, 1, shift); e.Handled = true; break;
                case Keys.Home: MoveTo(r, FirstVisible(s, false), shift); e.Handled = true; break;
                case Keys.End: MoveTo(r, LastVisible(s, false), shift); e.Handled = true; break;
                case Keys.PageDown: MoveBy(Math.Max(1, rowsBand.Index.Count - 1), 0, shift); e.Handled = true; break;
                case Keys.PageUp: MoveBy(-Math.Max(1, rowsBand.Index.Count - 1), 0, shift); e.Handled = true; break;
                case Keys.F2: if (s.CanEdit(r, c)) StartEdit(null, EditModeReplace, false); e.Handled = true; break;
                case Keys.F4: if (s.EffectiveType(r, c) is ComboBoxCellType && s.CanEdit(r, c)) StartEdit(null, false, true); e.Handled = true; break;
                case Keys.Space:
                    if (s.EffectiveType(r, c) is CheckBoxCellType && !(s.Protect && s.IsLocked(r, c))) { ToggleCheck(r, c); e.Handled = true; e.SuppressKeyPress = true; }
                    else if (s.EffectiveType(r, c) is ButtonCellType && !(s.Protect && s.IsLocked(r, c))) { ButtonClicked?.Invoke(this, new EditorNotifyEventArgs(r, c, null)); e.Handled = true; e.SuppressKeyPress = true; }
                    break;
            }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || e.KeyChar < ' ' || (editor != null && editor.Visible)) return;
            var s = ActiveSheet;
            if (s == null) return;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            if (r < 0 || c < 0 || !s.CanEdit(r, c)) return;
            if (s.EffectiveType(r, c) is ComboBoxCellType cb && !cb.Editable) { StartEdit(null, false, true); e.Handled = true; return; }
            StartEdit(e.KeyChar.ToString(), false, false);
            e.Handled = true;
        }

        private static int FirstVisible(SheetView s, bool rows)
        {
            var axis = rows ? s.RowAxis : s.ColAxis;
            for (int i = 0; i < axis.Count; i++) if (axis.SizeOf(i) > 0) return i;
            return 0;
        }

        private static int LastVisible(SheetView s, bool rows)
        {
            var axis = rows ? s.RowAxis : s.ColAxis;
            for (int i = axis.Count - 1; i >= 0; i--) if (axis.SizeOf(i) > 0) return i;
            return 0;
        }

        private void MoveBy(int dr, int dc, bool extend)
        {
            var s = ActiveSheet;
            if (s == null || s.RowCount == 0 || s.ColumnCount == 0) return;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            var cur = s.Data.Peek(r, c);
            if (dr > 0 && cur != null) dr += cur.RowSpan - 1;
            if (dc > 0 && cur != null) dc += cur.ColumnSpan - 1;
            int nr = r, nc = c;
            int step = Math.Sign(dr), n = Math.Abs(dr);
            while (n > 0) { int t = nr + step; while (t >= 0 && t < s.RowCount && s.RowAxis.SizeOf(t) <= 0) t += step; if (t < 0 || t >= s.RowCount) break; nr = t; n--; }
            step = Math.Sign(dc); n = Math.Abs(dc);
            while (n > 0) { int t = nc + step; while (t >= 0 && t < s.ColumnCount && s.ColAxis.SizeOf(t) <= 0) t += step; if (t < 0 || t >= s.ColumnCount) break; nc = t; n--; }
            if (SpanCoverOf(s).TryGetValue(((long)nr << 32) | (uint)nc, out Point a)) { if ((dr < 0 || dc < 0) || a != new Point(c, r)) { nr = a.Y; nc = a.X; } }
            if (nr == r && nc == c) { EndEdit(true); return; }
            MoveTo(nr, nc, extend);
        }

        /// <summary>Tab / Shift+Tab: the next cell that takes the tab; past the last (or first) cell, Advance.</summary>
        private void TabMove(bool forward)
        {
            var s = ActiveSheet;
            if (s == null) return;
            EndEdit(true);
            if (FindTabCell(s, forward, out int nr, out int nc)) { MoveTo(nr, nc, false); return; }
            int rows = s.RowCount, cols = s.ColumnCount;
            Advance?.Invoke(this, new AdvanceEventArgs(forward));
            if (ActiveSheet == s && (s.RowCount != rows || s.ColumnCount != cols) && FindTabCell(s, forward, out nr, out nc)) { MoveTo(nr, nc, false); return; }
            Parent?.SelectNextControl(this, forward, true, true, true);
        }

        private bool FindTabCell(SheetView s, bool forward, out int row, out int col)
        {
            int r = Math.Max(0, s.ActiveRowIndex), c = Math.Max(0, s.ActiveColumnIndex);
            var cover = SpanCoverOf(s);
            long total = (long)s.RowCount * s.ColumnCount;
            for (long k = 0; k < total; k++)
            {
                if (forward) { c++; if (c >= s.ColumnCount) { c = 0; r++; } if (r >= s.RowCount) break; }
                else { c--; if (c < 0) { c = s.ColumnCount - 1; r--; } if (r < 0) break; }
                if (s.RowAxis.SizeOf(r) <= 0 || s.ColAxis.SizeOf(c) <= 0) continue;
                if (cover.ContainsKey(((long)r << 32) | (uint)c)) continue;
                if (!s.IsTabStop(r, c)) continue;
                row = r; col = c; return true;
            }
            row = col = -1;
            return false;
        }

        // ---- editors ----
        internal bool EditorText(SheetView s, int r, int c, out string text)
        {
            text = null;
            if (editor == null || !editor.Visible || committing || s != ActiveSheet || r != editRow || c != editCol) return false;
            text = editor.Text;
            return true;
        }

        /// <summary>Code wrote the cell being edited: the edit gives way to the code's value.</summary>
        internal void CellWrittenByCode(SheetView s, int r, int c)
        {
            if (editor != null && editor.Visible && !committing && s == ActiveSheet && r == editRow && c == editCol) EndEdit(false);
        }

        private void StartEdit(string initial, bool selectAll, bool dropDown)
        {
            var s = ActiveSheet;
            if (s == null) return;
            int r = s.ActiveRowIndex, c = s.ActiveColumnIndex;
            if (r < 0 || c < 0 || !s.CanEdit(r, c)) return;
            EndEdit(true);
            EnsureVisible(r, c);
            ComputeLayout();
            var type = s.EffectiveType(r, c);
            var rc = Rectangle.Inflate(CellRect(r, c), -1, -1);
            var d = s.Data.Peek(r, c);
            Font font = d?.Font ?? s.RowAxis.Peek(r)?.Font ?? s.ColAxis.Peek(c)?.Font ?? Font;
            editRow = r; editCol = c;
            editOriginal = s.GetText(r, c);
            if (type is ComboBoxCellType cb)
            {
                if (comboEditor == null)
                {
                    comboEditor = new ComboBox { Visible = false };
                    comboEditor.TextChanged += (o, e) => EditorTextChanged();
                    comboEditor.DropDownClosed += (o, e) => ComboClosed();
                    comboEditor.KeyDown += EditorKeyDown;
                    comboEditor.Leave += (o, e) => { if (!comboEditor.DroppedDown) EndEdit(true); };
                    Controls.Add(comboEditor);
                }
                comboEditor.DropDownStyle = cb.Editable ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                comboEditor.Items.Clear();
                if (cb.Items != null) comboEditor.Items.AddRange(cb.Items);
                comboEditor.MaxDropDownItems = Math.Max(1, cb.MaxDrop);
                if (cb.ListWidth > 0) comboEditor.DropDownWidth = cb.ListWidth;
                editor = comboEditor;
                committing = true;
                comboEditor.SelectedIndex = Array.IndexOf(cb.Items ?? new string[0], editOriginal);
                if (cb.Editable) comboEditor.Text = initial ?? editOriginal;
                committing = false;
            }
            else
            {
                if (textEditor == null)
                {
                    textEditor = new TextBox { Visible = false, BorderStyle = BorderStyle.None };
                    textEditor.TextChanged += (o, e) => EditorTextChanged();
                    textEditor.KeyDown += EditorKeyDown;
                    textEditor.Leave += (o, e) => EndEdit(true);
                    Controls.Add(textEditor);
                }
                textEditor.Multiline = type.Wrap;
                textEditor.WordWrap = type.Wrap;
                textEditor.AcceptsReturn = false;
                textEditor.MaxLength = type.MaxTextLength > 0 ? type.MaxTextLength : 32767;
                textEditor.CharacterCasing = type is TextCellType tt ? tt.CharacterCasing : CharacterCasing.Normal;
                editor = textEditor;
                committing = true;
                textEditor.Text = editOriginal;
                committing = false;
                if (initial != null && !type.Accepts(initial)) initial = "";
                if (initial != null) textEditor.Text = initial;
            }
            lastAccepted = editor.Text;
            editor.Font = font;
            editor.BackColor = d != null && !d.BackColor.IsEmpty ? d.BackColor : SystemColors.Window;
            editor.SetBounds(rc.X + 1, rc.Y + Math.Max(0, type.Wrap || editor is ComboBox ? 0 : (rc.Height - editor.PreferredSize.Height) / 2), Math.Max(1, rc.Width - 2), editor is ComboBox || type.Wrap ? rc.Height : Math.Min(rc.Height, editor.PreferredSize.Height));
            editor.Visible = true;
            editor.Focus();
            if (editor is TextBox tb)
            {
                if (selectAll) tb.SelectAll(); else { tb.SelectionStart = tb.TextLength; tb.SelectionLength = 0; }
            }
            Invalidate();
            if (initial != null && editor is TextBox && initial != editOriginal) EditChange?.Invoke(this, new EditorNotifyEventArgs(editRow, editCol, editor));
            if (dropDown && editor is ComboBox combo) combo.DroppedDown = true;
        }

        private void EditorTextChanged()
        {
            if (committing || editor == null || !editor.Visible) return;
            var s = ActiveSheet;
            var type = s.EffectiveType(editRow, editCol);
            string text = editor.Text;
            if (!type.Accepts(text) && !(type is NumberCellType && (text == "-" || text == "." || text == "-.")))
            {
                committing = true;
                editor.Text = lastAccepted;
                if (editor is TextBox tb) tb.SelectionStart = tb.TextLength;
                committing = false;
                return;
            }
            lastAccepted = text;
            EditChange?.Invoke(this, new EditorNotifyEventArgs(editRow, editCol, editor));
        }

        private void ComboClosed()
        {
            if (editor != comboEditor || !comboEditor.Visible) return;
            int r = editRow, c = editCol;
            EndEdit(true);
            ComboCloseUp?.Invoke(this, new EditorNotifyEventArgs(r, c, comboEditor));
        }

        private void EditorKeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.Escape: EndEdit(false); Focus(); e.Handled = e.SuppressKeyPress = true; break;
                case Keys.Enter:
                    if (editor is TextBox tb && tb.Multiline && (e.Alt || e.Control)) { tb.SelectedText = Environment.NewLine; e.Handled = e.SuppressKeyPress = true; break; }
                    if (editor is ComboBox cbx && cbx.DroppedDown) break;
                    EndEdit(true); Focus(); MoveBy(1, 0, false); e.Handled = e.SuppressKeyPress = true; break;
                case Keys.Tab: EndEdit(true); Focus(); TabMove(!e.Shift); e.Handled = e.SuppressKeyPress = true; break;
                case Keys.Up:
                case Keys.Down:
                    if (editor is ComboBox || (editor is TextBox t2 && t2.Multiline)) break;
                    EndEdit(true); Focus(); MoveBy(e.KeyCode == Keys.Up ? -1 : 1, 0, false); e.Handled = e.SuppressKeyPress = true; break;
            }
        }

        protected override bool ProcessDialogKey(Keys keyData)
        {
            // Tab and Enter typed into a cell editor belong to the grid, not to the form.
            if (editor != null && editor.Visible && editor.ContainsFocus)
            {
                var k = keyData & Keys.KeyCode;
                if (k == Keys.Tab || k == Keys.Enter || k == Keys.Escape)
                {
                    EditorKeyDown(editor, new KeyEventArgs(keyData));
                    return true;
                }
            }
            return base.ProcessDialogKey(keyData);
        }

        /// <summary>Leaves the editor; commit parses its text into the cell and raises Change.</summary>
        internal void EndEdit(bool commit)
        {
            if (editor == null || !editor.Visible || committing) return;
            var s = ActiveSheet;
            int r = editRow, c = editCol;
            string text = editor is ComboBox cb && cb.DropDownStyle == ComboBoxStyle.DropDownList ? (cb.SelectedItem?.ToString() ?? editOriginal) : editor.Text;
            bool hadFocus = editor.ContainsFocus;
            committing = true;
            try
            {
                editor.Visible = false;
                if (commit && s != null && text != editOriginal && r >= 0 && c >= 0)
                {
                    var type = s.EffectiveType(r, c);
                    if (type.Accepts(text))
                    {
                        committing = false;
                        editRow = editCol = -1;
                        var typedOver = s.Data.Peek(r, c);
                        if (typedOver?.Formula != null) typedOver.Formula = null; // what a user types replaces a formula
                        s.SetValue(r, c, type.Parse(text));
                        Change?.Invoke(this, new ChangeEventArgs(r, c));
                    }
                }
            }
            finally
            {
                committing = false;
                editRow = editCol = -1;
            }
            if (hadFocus && !Focused) Focus();
            Invalidate();
        }
    }
}
