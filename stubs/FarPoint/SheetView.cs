// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// a sheet (SheetView) with its cells, rows, columns, headers, selection and formulas.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Net;
using System.Text;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

namespace FarPoint.Win.Spread
{
    internal enum Area { Data, ColumnHeader, RowHeader }

    public class SheetView : ISupportInitialize
    {
        internal const float DefaultRowHeight = 20, DefaultColumnWidth = 60, DefaultHeaderRowHeight = 20, DefaultHeaderColumnWidth = 40;

        internal Axis RowAxis, ColAxis, HeaderRowAxis, HeaderColAxis;
        internal CellStore Data, HeaderData, RowHeaderData;
        internal int Version;
        internal FpSpread Owner;
        private int initDepth;
        private readonly HashSet<long> evaluating = new HashSet<long>();
        internal readonly List<Rectangle> Selections = new List<Rectangle>(); // X = column, Y = row
        private int activeRow, activeCol;

        public SheetView() { Reset(); }

        /// <summary>A serialised sheet model loaded from resources; the program's resources hold none.</summary>
        public class DocumentModels
        {
        }

        public event SheetViewEventHandler CellChanged;

        /// <summary>Restores a new sheet's defaults: 500 rows and 26 columns, one header row and column, protected.</summary>
        public void Reset()
        {
            RowAxis = new Axis(DefaultRowHeight) { Count = 500 };
            ColAxis = new Axis(DefaultColumnWidth) { Count = 26 };
            HeaderRowAxis = new Axis(DefaultHeaderRowHeight) { Count = 1 };
            HeaderColAxis = new Axis(DefaultHeaderColumnWidth) { Count = 1 };
            Data = new CellStore(RowAxis, ColAxis);
            HeaderData = new CellStore(HeaderRowAxis, ColAxis);
            RowHeaderData = new CellStore(RowAxis, HeaderColAxis);
            ColumnHeader = new ColumnHeader(this);
            RowHeader = new RowHeader(this);
            PrintInfo = new PrintInfo();
            DefaultStyle = new StyleInfo();
            SheetCornerStyle = new StyleInfo();
            SheetName = "Sheet1";
            ReferenceStyle = ReferenceStyle.A1;
            GrayAreaBackColor = SystemColors.ControlDark;
            LockBackColor = Color.Empty;
            Protect = true;
            Selections.Clear();
            activeRow = activeCol = 0;
            Version++;
            Touch();
        }

        // ---- ISupportInitialize ----
        public void BeginInit() { initDepth++; }
        public void EndInit() { if (initDepth > 0) initDepth--; Touch(); }

        // ---- plain settings ----
        public string SheetName { get; set; }
        public ReferenceStyle ReferenceStyle { get; set; }
        public Color GrayAreaBackColor { get; set; }
        public Color LockBackColor { get; set; }
        public bool Protect { get; set; }
        public int FrozenColumnCount { get; set; }
        public int FrozenRowCount { get; set; }
        public GridLine HorizontalGridLine { get; set; } = new GridLine(GridLineType.Flat, Color.LightGray);
        public GridLine VerticalGridLine { get; set; } = new GridLine(GridLineType.Flat, Color.LightGray);
        public SheetSkin ActiveSkin { get; set; }
        public VisualStyles VisualStyles { get; set; } = VisualStyles.Auto;
        public OperationMode OperationMode { get; set; } = OperationMode.Normal;
        public SelectionPolicy SelectionPolicy { get; set; } = SelectionPolicy.MultiRange;
        public SelectionUnit SelectionUnit { get; set; } = SelectionUnit.Cell;
        public int StartingRowNumber { get; set; } = 1;
        public DocumentModels Models { get; set; }
        public StyleInfo DefaultStyle { get; private set; }
        public StyleInfo SheetCornerStyle { get; private set; }
        public PrintInfo PrintInfo { get; private set; }
        public ColumnHeader ColumnHeader { get; private set; }
        public RowHeader RowHeader { get; private set; }
        /// <summary>
        /// Always true in this stub and cannot be set, unlike the real SheetView, whose Visible
        /// property can hide a sheet.
        /// </summary>
        public bool Visible => true;

        public Cells Cells => new Cells(this, Area.Data);
        public Rows Rows => new Rows(this, RowAxis, Area.Data);
        public Columns Columns => new Columns(this, ColAxis, Area.Data);

        // ---- size ----
        public int RowCount
        {
            get => RowAxis.Count;
            set
            {
                if (value < 0) value = 0;
                RowAxis.Count = value;
                Data.TruncateRows(value);
                RowHeaderData.TruncateRows(value);
                if (activeRow >= value) activeRow = Math.Max(0, value - 1);
                Version++;
                Touch();
            }
        }

        public int ColumnCount
        {
            get => ColAxis.Count;
            set
            {
                if (value < 0) value = 0;
                ColAxis.Count = value;
                Data.TruncateCols(value);
                HeaderData.TruncateCols(value);
                if (activeCol >= value) activeCol = Math.Max(0, value - 1);
                Version++;
                Touch();
            }
        }

        /// <summary>1 + the index of the last row holding a value or formula (0 when none).</summary>
        public int NonEmptyRowCount
        {
            get
            {
                for (int r = Math.Min(Data.RowsStored, RowCount) - 1; r >= 0; r--)
                    for (int c = 0; c < ColumnCount; c++)
                    {
                        var d = Data.Peek(r, c);
                        if (d != null && d.HasData) return r + 1;
                    }
                return 0;
            }
        }

        /// <summary>1 + the index of the last column holding a value or formula (0 when none).</summary>
        public int NonEmptyColumnCount
        {
            get
            {
                int last = -1;
                foreach (var kv in Data.All())
                    if (kv.Key.Y < RowCount && kv.Key.X < ColumnCount && kv.Value.HasData && kv.Key.X > last) last = kv.Key.X;
                return last + 1;
            }
        }

        // ---- rows and columns added and removed ----
        public void AddRows(int row, int count)
        {
            if (count <= 0) return;
            if (row < 0 || row > RowCount) throw new ArgumentOutOfRangeException(nameof(row));
            ShiftFormulas(true, row, count);
            RowAxis.Insert(row, count);
            Data.InsertRows(row, count);
            RowHeaderData.InsertRows(row, count);
            if (activeRow >= row && RowCount > count) activeRow += count;
            Version++;
            Touch();
        }

        public void RemoveRows(int row, int count)
        {
            if (count <= 0 || row < 0 || row >= RowCount) return;
            count = Math.Min(count, RowCount - row);
            ShiftFormulas(true, row, -count);
            RowAxis.Remove(row, count);
            Data.RemoveRows(row, count);
            RowHeaderData.RemoveRows(row, count);
            if (activeRow >= row + count) activeRow -= count;
            else if (activeRow >= row) activeRow = Math.Max(0, Math.Min(row, RowCount - 1));
            Selections.Clear();
            Version++;
            Touch();
        }

        internal void RemoveColumns(int col, int count)
        {
            if (count <= 0 || col < 0 || col >= ColumnCount) return;
            count = Math.Min(count, ColumnCount - col);
            ShiftFormulas(false, col, -count);
            ColAxis.Remove(col, count);
            Data.RemoveCols(col, count);
            HeaderData.RemoveCols(col, count);
            if (activeCol >= col + count) activeCol -= count;
            else if (activeCol >= col) activeCol = Math.Max(0, Math.Min(col, ColumnCount - 1));
            Selections.Clear();
            Version++;
            Touch();
        }

        private void ShiftFormulas(bool rows, int at, int count)
        {
            foreach (var kv in Data.All())
            {
                if (kv.Value.Formula == null) continue;
                int pos = rows ? kv.Key.Y : kv.Key.X;
                if (count < 0 && pos >= at && pos < at - count) continue; // the formula's own cell goes
                int np = pos >= at ? pos + count : pos;
                kv.Value.Formula.Shift(rows, at, count, pos, np);
            }
        }

        // ---- active cell and selection ----
        public int ActiveRowIndex => RowCount == 0 ? -1 : Math.Min(activeRow, RowCount - 1);
        public int ActiveColumnIndex => ColumnCount == 0 ? -1 : Math.Min(activeCol, ColumnCount - 1);
        public Row ActiveRow => new Row(this, RowAxis, ActiveRowIndex, Area.Data);
        public Column ActiveColumn => new Column(this, ColAxis, ActiveColumnIndex, Area.Data);

        public void SetActiveCell(int row, int column)
        {
            if (RowCount > 0) activeRow = Math.Max(0, Math.Min(row, RowCount - 1));
            if (ColumnCount > 0) activeCol = Math.Max(0, Math.Min(column, ColumnCount - 1));
            Selections.Clear();
            Owner?.OnActiveCellMoved(this);
            Touch();
        }

        internal void MoveActive(int row, int column) { activeRow = row; activeCol = column; }

        public bool IsSelected(int row, int column)
        {
            foreach (var s in Selections) if (s.Contains(column, row)) return true;
            return false;
        }

        public bool IsBlockSelected
        {
            get { foreach (var s in Selections) if (s.Width > 1 || s.Height > 1) return true; return false; }
        }

        public int SelectionCount => Selections.Count;

        public bool IsAnyCellInRowSelected(int row)
        {
            foreach (var s in Selections) if (row >= s.Top && row < s.Bottom) return true;
            return false;
        }

        // ---- ranges ----
        /// <summary>Clears the cells of a block; dataOnly keeps formatting, tags and formulas and clears values and notes. -1 means all.</summary>
        public void ClearRange(int row, int column, int rowCount, int columnCount, bool dataOnly)
        {
            if (row == -1) { row = 0; rowCount = RowCount; }
            if (column == -1) { column = 0; columnCount = ColumnCount; }
            for (int r = row; r < row + rowCount && r < Data.RowsStored; r++)
                for (int c = column; c < column + columnCount; c++)
                {
                    var d = Data.Peek(r, c);
                    if (d == null) continue;
                    if (dataOnly) { d.Value = null; d.Note = null; }
                    else Data.Clear(r, c);
                }
            Version++;
            RaiseCellChanged(-1, -1);
            Touch();
        }

        /// <summary>Copies a block inside the sheet; relative formula references move with the copy.</summary>
        public void CopyRange(int fromRow, int fromColumn, int toRow, int toColumn, int rowCount, int columnCount, bool dataOnly)
        {
            var copies = new List<KeyValuePair<Point, CellData>>();
            for (int r = 0; r < rowCount; r++)
                for (int c = 0; c < columnCount; c++)
                {
                    var src = Data.Peek(fromRow + r, fromColumn + c);
                    copies.Add(new KeyValuePair<Point, CellData>(new Point(c, r), src?.Copy(false, null)));
                }
            foreach (var kv in copies)
            {
                int r = toRow + kv.Key.Y, c = toColumn + kv.Key.X;
                if (r >= RowCount || c >= ColumnCount) continue;
                var src = kv.Value;
                if (src == null)
                {
                    if (dataOnly) { var d0 = Data.Peek(r, c); if (d0 != null) { d0.Value = null; d0.Formula = null; d0.Note = null; } }
                    else Data.Clear(r, c);
                    continue;
                }
                if (src.Formula != null) src.Formula = src.Formula.Clone();
                var dst = Data.Get(r, c);
                if (dataOnly) { dst.Value = src.Value; dst.Formula = src.Formula; dst.Note = src.Note; dst.CachedVersion = -1; }
                else src.Copy(false, dst);
            }
            Version++;
            RaiseCellChanged(-1, -1);
            Touch();
        }

        // ---- data binding ----
        private object dataSource;
        /// <summary>Shows a DataTable (or the first table of a DataSet): one column per field, one row per record.</summary>
        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                DataTable t = value as DataTable;
                if (t == null && value is DataSet ds && ds.Tables.Count > 0) t = ds.Tables[0];
                if (t == null) return;
                ColumnCount = t.Columns.Count;
                RowCount = 0;
                RowCount = t.Rows.Count;
                for (int c = 0; c < t.Columns.Count; c++) Columns.Get(c).Label = t.Columns[c].ColumnName;
                for (int r = 0; r < t.Rows.Count; r++)
                    for (int c = 0; c < t.Columns.Count; c++)
                    {
                        object v = t.Rows[r][c];
                        Data.Get(r, c).Value = v is DBNull ? null : v;
                    }
                Version++;
                Touch();
            }
        }

        // ---- HTML ----
        /// <summary>Writes the sheet's visible rows and columns as an HTML table.</summary>
        public bool SaveHtml(string fileName)
        {
            var sb = new StringBuilder();
            sb.AppendLine("<html><head><meta charset=\"utf-8\"><title>" + WebUtility.HtmlEncode(SheetName) + "</title></head><body>");
            sb.AppendLine("<table border=\"1\" cellspacing=\"0\" cellpadding=\"2\">");
            bool rowHeader = RowHeader.Visible && RowHeader.ColumnCount > 0;
            if (ColumnHeader.Visible)
                for (int hr = 0; hr < HeaderRowAxis.Count; hr++)
                {
                    sb.Append("<tr>");
                    if (rowHeader) sb.Append("<th></th>");
                    for (int c = 0; c < ColumnCount; c++)
                        if (ColAxis.IsVisible(c)) sb.Append("<th>").Append(WebUtility.HtmlEncode(HeaderText(hr, c))).Append("</th>");
                    sb.AppendLine("</tr>");
                }
            for (int r = 0; r < RowCount; r++)
            {
                if (!RowAxis.IsVisible(r)) continue;
                sb.Append("<tr>");
                if (rowHeader) sb.Append("<th>").Append(WebUtility.HtmlEncode(RowHeaderText(r, RowHeader.ColumnCount - 1))).Append("</th>");
                for (int c = 0; c < ColumnCount; c++)
                {
                    if (!ColAxis.IsVisible(c)) continue;
                    var d = Data.Peek(r, c);
                    sb.Append("<td");
                    if (d != null && !d.BackColor.IsEmpty) sb.Append(" bgcolor=\"#").Append((d.BackColor.ToArgb() & 0xFFFFFF).ToString("X6")).Append('"');
                    if (EffectiveType(r, c).DefaultAlignment(GetValue(r, c)) == CellHorizontalAlignment.Right) sb.Append(" align=\"right\"");
                    sb.Append('>').Append(WebUtility.HtmlEncode(GetText(r, c)).Replace("\r\n", "<br>").Replace("\n", "<br>")).AppendLine("</td>");
                }
                sb.AppendLine("</tr>");
            }
            sb.AppendLine("</table></body></html>");
            File.WriteAllText(fileName, sb.ToString(), Encoding.UTF8);
            return true;
        }

        // ---- cell values, text and formulas (used by Cell and the control) ----
        internal CellStore Store(Area a) => a == Area.Data ? Data : a == Area.ColumnHeader ? HeaderData : RowHeaderData;

        internal Formula FormulaAt(int r, int c)
        {
            var d = Data.Peek(r, c);
            if (d?.Formula != null) return d.Formula;
            if (r < RowCount) return ColAxis.Peek(c)?.Formula;
            return null;
        }

        /// <summary>The value a formula sees: the computed value of formula cells, errors passed on.</summary>
        internal object CalcValue(int r, int c)
        {
            if (r < 0 || c < 0) return Formula.RefError;
            var f = FormulaAt(r, c);
            var d = Data.Peek(r, c);
            if (f == null) return d?.Value;
            if (d == null) d = Data.Get(r, c);
            if (d.CachedVersion == Version) return d.Cached;
            long key = ((long)r << 32) | (uint)c;
            if (!evaluating.Add(key)) return Formula.CircError;
            try
            {
                object v = f.Evaluate(this, r, c);
                d.Cached = v; d.CachedVersion = Version;
                return v;
            }
            finally { evaluating.Remove(key); }
        }

        internal object GetValue(int r, int c)
        {
            object v = CalcValue(r, c);
            return v is FormulaError ? null : v;
        }

        internal ICellType EffectiveCellType(int r, int c) => Data.Peek(r, c)?.CellType ?? RowAxis.Peek(r)?.CellType ?? ColAxis.Peek(c)?.CellType ?? GeneralCellType.Instance;

        internal BaseCellType EffectiveType(int r, int c) => EffectiveCellType(r, c) as BaseCellType ?? GeneralCellType.Instance;

        internal string GetText(int r, int c)
        {
            if (Owner != null && Owner.EditorText(this, r, c, out string typed)) return typed;
            object v = CalcValue(r, c);
            if (v is FormulaError fe) return fe.Text;
            return EffectiveType(r, c).Format(v);
        }

        internal void SetValue(int r, int c, object value)
        {
            Data.Get(r, c).Value = value;
            Version++;
            Owner?.CellWrittenByCode(this, r, c);
            RaiseCellChanged(r, c);
            Touch();
        }

        // Text the program's code puts into a cell is kept when its type can't parse it (a label in a number row).
        internal void SetText(int r, int c, string text) => SetValue(r, c, EffectiveType(r, c).Parse(text) ?? (string.IsNullOrWhiteSpace(text) ? null : text));

        internal string HeaderText(int hr, int c)
        {
            var d = HeaderData.Peek(hr, c);
            string s = d?.Value == null ? "" : Convert.ToString(d.Value);
            if (s.Length == 0 && hr == ColumnHeader.LabelRow)
            {
                if (ColumnHeader.AutoText == HeaderAutoText.Letters) return Formula.ColumnLetters(c);
                if (ColumnHeader.AutoText == HeaderAutoText.Numbers) return (c + 1).ToString();
            }
            return s;
        }

        internal string RowHeaderText(int r, int hc)
        {
            var d = RowHeaderData.Peek(r, hc);
            string s = d?.Value == null ? "" : Convert.ToString(d.Value);
            if (s.Length == 0 && hc == RowHeader.LabelColumn)
            {
                if (RowHeader.AutoText == HeaderAutoText.Numbers) return (r + StartingRowNumber).ToString();
                if (RowHeader.AutoText == HeaderAutoText.Letters) return Formula.ColumnLetters(r);
            }
            return s;
        }

        internal bool IsLocked(int r, int c)
        {
            var d = Data.Peek(r, c);
            return d?.Locked ?? RowAxis.Peek(r)?.Locked ?? ColAxis.Peek(c)?.Locked ?? ColAxis.Default.Locked ?? RowAxis.Default.Locked ?? false;
        }

        internal bool IsTabStop(int r, int c)
        {
            var d = Data.Peek(r, c);
            return d?.TabStop ?? RowAxis.Peek(r)?.TabStop ?? ColAxis.Peek(c)?.TabStop ?? true;
        }

        internal bool CanEdit(int r, int c)
        {
            if (Owner != null && !Owner.Enabled) return false;
            if (OperationMode == OperationMode.ReadOnly || OperationMode == OperationMode.SingleSelect) return false;
            if (Protect && IsLocked(r, c)) return false;
            if (Data.Peek(r, c)?.Formula == null && FormulaAt(r, c) != null) return false; // a column formula's cells
            return EffectiveType(r, c).Edits;
        }

        internal void RaiseCellChanged(int r, int c)
        {
            if (initDepth > 0 || (Owner != null && Owner.Initializing)) return;
            CellChanged?.Invoke(this, new SheetViewEventArgs(r, c));
        }

        internal void Touch() => Owner?.SheetChanged(this);
    }

    /// <summary>The sheets of a grid.</summary>
    public class SheetViewCollection
    {
        private readonly FpSpread owner;
        private readonly List<SheetView> list = new List<SheetView>();
        internal SheetViewCollection(FpSpread owner) { this.owner = owner; }

        public SheetView this[int index] => list[index];
        /// <summary>
        /// Count is internal here, and so are Add and Clear below, while the real collection
        /// exposes them publicly; outside code can only add sheets through AddRange.
        /// </summary>
        internal int Count => list.Count;

        public void AddRange(SheetView[] sheets)
        {
            foreach (var s in sheets) { s.Owner = owner; list.Add(s); }
            owner.SheetsChanged();
        }

        internal int IndexOf(SheetView s) => list.IndexOf(s);
        internal void Add(SheetView s) { s.Owner = owner; list.Add(s); owner.SheetsChanged(); }
        internal void Clear() { list.Clear(); }
    }

    /// <summary>The cells of one area of a sheet, reached by (row, column).</summary>
    public class Cells
    {
        private readonly SheetView sheet;
        private readonly Area area;
        internal Cells(SheetView sheet, Area area) { this.sheet = sheet; this.area = area; }

        public Cell this[int row, int column] => Get(row, column);

        public Cell Get(int row, int column)
        {
            if (row < 0 || column < 0) throw new ArgumentOutOfRangeException(row < 0 ? nameof(row) : nameof(column));
            return new Cell(sheet, area, row, column);
        }
    }

    /// <summary>One cell: reads and writes what the sheet keeps for it.</summary>
    public class Cell
    {
        private readonly SheetView sheet;
        private readonly Area area;
        private readonly int row, col;

        internal Cell(SheetView sheet, Area area, int row, int column) { this.sheet = sheet; this.area = area; this.row = row; col = column; }

        private CellData Peek => sheet.Store(area).Peek(row, col);
        private CellData Data => sheet.Store(area).Get(row, col);
        private AxisData RowData => area == Area.ColumnHeader ? sheet.HeaderRowAxis.Peek(row) : sheet.RowAxis.Peek(row);
        private AxisData ColData => area == Area.RowHeader ? sheet.HeaderColAxis.Peek(col) : sheet.ColAxis.Peek(col);
        private void Styled() => sheet.Touch();

        /// <summary>The cell's value; a formula cell gives its computed value.</summary>
        public object Value
        {
            get => area == Area.Data ? sheet.GetValue(row, col) : Peek?.Value;
            set
            {
                if (area == Area.Data) sheet.SetValue(row, col, value is DBNull ? null : value);
                else { Data.Value = value; Styled(); }
            }
        }

        /// <summary>The value as the cell type shows it; setting it parses the text into Value.</summary>
        public string Text
        {
            get
            {
                if (area == Area.Data) return sheet.GetText(row, col);
                object v = Peek?.Value;
                return v == null ? "" : Convert.ToString(v);
            }
            set
            {
                if (area == Area.Data) sheet.SetText(row, col, value);
                else { Data.Value = string.IsNullOrEmpty(value) ? null : value; Styled(); }
            }
        }

        /// <summary>Clears the cell's value.</summary>
        public void ResetText() => Value = null;

        public string Formula
        {
            get
            {
                var f = area == Area.Data ? sheet.FormulaAt(row, col) : null;
                return f == null ? "" : f.ToText(row, col, sheet.ReferenceStyle == ReferenceStyle.A1 ? ReferenceStyle.A1 : ReferenceStyle.R1C1);
            }
            set
            {
                if (area != Area.Data) return;
                var d = Data;
                d.Formula = string.IsNullOrWhiteSpace(value) ? null : Spread.Formula.Parse(value, row, col, sheet.ReferenceStyle);
                d.CachedVersion = -1;
                sheet.Version++;
                sheet.RaiseCellChanged(row, col);
                Styled();
            }
        }

        public object Tag { get => Peek?.Tag; set => Data.Tag = value; }

        public string Note
        {
            get => Peek?.Note ?? "";
            set { Data.Note = value; Styled(); }
        }

        public bool Locked
        {
            get
            {
                if (area == Area.Data) return sheet.IsLocked(row, col);
                return Peek?.Locked ?? false;
            }
            set { Data.Locked = value; Styled(); }
        }

        public bool TabStop { get => Peek?.TabStop ?? RowData?.TabStop ?? ColData?.TabStop ?? true; set => Data.TabStop = value; }

        /// <summary>The cell's back colour (the row's or column's when the cell has none).</summary>
        public Color BackColor
        {
            get
            {
                var d = Peek;
                if (d != null && !d.BackColor.IsEmpty) return d.BackColor;
                var rd = RowData; if (rd != null && !rd.BackColor.IsEmpty) return rd.BackColor;
                var cd = ColData; if (cd != null && !cd.BackColor.IsEmpty) return cd.BackColor;
                return Color.Empty;
            }
            set { Data.BackColor = value; Styled(); }
        }

        public Color ForeColor { get => Peek?.ForeColor ?? Color.Empty; set { Data.ForeColor = value; Styled(); } }
        public Font Font { get => Peek?.Font ?? RowData?.Font ?? ColData?.Font; set { Data.Font = value; Styled(); } }

        /// <summary>The cell type given to this cell itself (Nothing when it has none).</summary>
        public ICellType CellType
        {
            get => Peek?.CellType;
            set
            {
                Data.CellType = value;
                sheet.Version++;
                Styled();
            }
        }

        public CellHorizontalAlignment HorizontalAlignment { get => Peek?.HAlign ?? ColData?.HAlign ?? CellHorizontalAlignment.General; set { Data.HAlign = value; Styled(); } }
        public CellVerticalAlignment VerticalAlignment { get => Peek?.VAlign ?? RowData?.VAlign ?? CellVerticalAlignment.General; set { Data.VAlign = value; Styled(); } }
        public IBorder Border { get => Peek?.Border; set { Data.Border = value; Styled(); } }
        public int RowSpan { get => Peek?.RowSpan ?? 1; set { Data.RowSpan = Math.Max(1, value); Styled(); } }
        public int ColumnSpan { get => Peek?.ColumnSpan ?? 1; set { Data.ColumnSpan = Math.Max(1, value); Styled(); } }
        public Color NoteIndicatorColor { get => Peek?.NoteIndicatorColor ?? Color.Red; set { Data.NoteIndicatorColor = value; Styled(); } }
        public NoteStyle NoteStyle { get => Peek?.NoteStyle ?? NoteStyle.CellTip; set { Data.NoteStyle = value; Styled(); } }
        public IFormatProvider ParseFormatInfo { get => Peek?.ParseFormatInfo; set => Data.ParseFormatInfo = value; }
        public string ParseFormatString { get => Peek?.ParseFormatString; set => Data.ParseFormatString = value; }
        public VisualStyles VisualStyles { get => Peek?.VisualStyles ?? VisualStyles.Auto; set => Data.VisualStyles = value; }
    }

    /// <summary>The rows of an area.</summary>
    public class Rows
    {
        private readonly SheetView sheet; private readonly Axis axis; private readonly Area area;
        internal Rows(SheetView sheet, Axis axis, Area area) { this.sheet = sheet; this.axis = axis; this.area = area; }

        public Row this[int index] => Get(index);
        public Row Get(int index)
        {
            if (index < 0) throw new ArgumentOutOfRangeException(nameof(index));
            return new Row(sheet, axis, index, area);
        }
        public Row Default => new Row(sheet, axis, -1, area);
        public void Remove(int index, int count)
        {
            if (axis == sheet.RowAxis) sheet.RemoveRows(index, count);
            else if (axis == sheet.HeaderRowAxis) { axis.Remove(index, count); sheet.HeaderData.RemoveRows(index, count); sheet.Touch(); }
        }
    }

    /// <summary>One row (index -1: the default row).</summary>
    public class Row
    {
        private readonly SheetView sheet; private readonly Axis axis; private readonly int index; private readonly Area area;
        internal Row(SheetView sheet, Axis axis, int index, Area area) { this.sheet = sheet; this.axis = axis; this.index = index; this.area = area; }
        private AxisData D => axis.Get(index);
        private AxisData P => index < 0 ? axis.Default : axis.Peek(index);

        public float Height { get => index < 0 ? (axis.Default.Size >= 0 ? axis.Default.Size : axis.BaseSize) : axis.SizeOf(index); set { D.Size = Math.Max(0, value); sheet.Touch(); } }
        public bool Visible { get => P?.Visible ?? true; set { D.Visible = value; sheet.Touch(); } }
        public object Tag { get => P?.Tag; set => D.Tag = value; }
        public ICellType CellType { get => P?.CellType; set { D.CellType = value; sheet.Touch(); } }
        public Color BackColor { get => P?.BackColor ?? Color.Empty; set { D.BackColor = value; sheet.Touch(); } }
        public Font Font { get => P?.Font; set { D.Font = value; sheet.Touch(); } }
        public bool Locked { get => P?.Locked ?? false; set { D.Locked = value; sheet.Touch(); } }
        public bool TabStop { get => P?.TabStop ?? true; set => D.TabStop = value; }
        public CellVerticalAlignment VerticalAlignment { get => P?.VAlign ?? CellVerticalAlignment.General; set { D.VAlign = value; sheet.Touch(); } }
        public IBorder Border { get => P?.Border; set { D.Border = value; sheet.Touch(); } }
        public VisualStyles VisualStyles { get => P?.VisualStyles ?? VisualStyles.Auto; set => D.VisualStyles = value; }

        /// <summary>Deletes this row.</summary>
        public void Remove()
        {
            if (index < 0) return;
            new Rows(sheet, axis, area).Remove(index, 1);
        }

        /// <summary>The height the row needs to show its (wrapped) text.</summary>
        public float GetPreferredHeight()
        {
            float h = axis.Default.Size >= 0 ? axis.Default.Size : axis.BaseSize;
            if (index < 0) return h;
            Area a = axis == sheet.HeaderRowAxis ? Area.ColumnHeader : Area.Data;
            Font baseFont = sheet.Owner?.Font ?? System.Windows.Forms.Control.DefaultFont;
            using (var bmp = new Bitmap(1, 1))
            using (var g = Graphics.FromImage(bmp))
            {
                for (int c = 0; c < sheet.ColumnCount; c++)
                {
                    if (!sheet.ColAxis.IsVisible(c)) continue;
                    var d = sheet.Store(a).Peek(index, c);
                    string text = a == Area.Data ? sheet.GetText(index, c) : sheet.HeaderText(index, c);
                    if (string.IsNullOrEmpty(text)) continue;
                    Font f = d?.Font ?? sheet.RowAxis.Peek(index)?.Font ?? sheet.ColAxis.Peek(c)?.Font ?? baseFont;
                    float w = sheet.ColAxis.SizeOf(c);
                    int span = d?.ColumnSpan ?? 1;
                    for (int k = 1; k < span && c + k < sheet.ColumnCount; k++) w += sheet.ColAxis.SizeOf(c + k);
                    bool wrap = a == Area.Data && sheet.EffectiveType(index, c).Wrap;
                    SizeF sz = wrap ? g.MeasureString(text, f, Math.Max(1, (int)w - 4)) : g.MeasureString(text, f);
                    h = Math.Max(h, (float)Math.Ceiling(sz.Height) + 4);
                }
            }
            return h;
        }
    }

    /// <summary>The columns of an area.</summary>
    public class Columns
    {
        private readonly SheetView sheet; private readonly Axis axis; private readonly Area area;
        internal Columns(SheetView sheet, Axis axis, Area area) { this.sheet = sheet; this.axis = axis; this.area = area; }

        public Column this[int index] => Get(index);
        public Column Get(int index)
        {
            if (index < 0) throw new ArgumentOutOfRangeException(nameof(index));
            return new Column(sheet, axis, index, area);
        }
        public Column Default => new Column(sheet, axis, -1, area);
    }

    /// <summary>One column (index -1: the default column).</summary>
    public class Column
    {
        private readonly SheetView sheet; private readonly Axis axis; private readonly int index; private readonly Area area;
        internal Column(SheetView sheet, Axis axis, int index, Area area) { this.sheet = sheet; this.axis = axis; this.index = index; this.area = area; }
        private AxisData D => axis.Get(index);
        private AxisData P => index < 0 ? axis.Default : axis.Peek(index);

        public float Width { get => index < 0 ? (axis.Default.Size >= 0 ? axis.Default.Size : axis.BaseSize) : (axis.Peek(index)?.Size >= 0 ? axis.Peek(index).Size : (axis.Default.Size >= 0 ? axis.Default.Size : axis.BaseSize)); set { D.Size = Math.Max(0, value); sheet.Touch(); } }
        public bool Visible { get => P?.Visible ?? true; set { D.Visible = value; sheet.Touch(); } }
        public object Tag { get => P?.Tag; set => D.Tag = value; }
        public ICellType CellType { get => P?.CellType; set { D.CellType = value; sheet.Touch(); } }
        public Color BackColor { get => P?.BackColor ?? Color.Empty; set { D.BackColor = value; sheet.Touch(); } }
        public Color ForeColor { get => P?.ForeColor ?? Color.Empty; set { D.ForeColor = value; sheet.Touch(); } }
        public Font Font { get => P?.Font; set { D.Font = value; sheet.Touch(); } }
        public bool Locked { get => P?.Locked ?? false; set { D.Locked = value; sheet.Touch(); } }
        public bool TabStop { get => P?.TabStop ?? true; set => D.TabStop = value; }
        public bool Resizable { get => P?.Resizable ?? true; set => D.Resizable = value; }
        public IBorder Border { get => P?.Border; set { D.Border = value; sheet.Touch(); } }
        public CellHorizontalAlignment HorizontalAlignment { get => P?.HAlign ?? CellHorizontalAlignment.General; set { D.HAlign = value; sheet.Touch(); } }
        public CellVerticalAlignment VerticalAlignment { get => P?.VAlign ?? CellVerticalAlignment.General; set { D.VAlign = value; sheet.Touch(); } }
        public VisualStyles VisualStyles { get => P?.VisualStyles ?? VisualStyles.Auto; set => D.VisualStyles = value; }
        public bool AllowAutoFilter { get => P?.AllowAutoFilter ?? false; set => D.AllowAutoFilter = value; }
        public bool AllowAutoSort { get => P?.AllowAutoSort ?? false; set => D.AllowAutoSort = value; }

        /// <summary>The column-header caption (the header cell of the label row).</summary>
        public string Label
        {
            get => index < 0 || axis != sheet.ColAxis ? "" : sheet.HeaderText(sheet.ColumnHeader.LabelRow, index);
            set
            {
                if (index < 0 || axis != sheet.ColAxis || sheet.HeaderRowAxis.Count == 0) return;
                sheet.HeaderData.Get(sheet.ColumnHeader.LabelRow, index).Value = value;
                sheet.Touch();
            }
        }

        /// <summary>A formula every cell of the column computes (relative to each cell).</summary>
        public string Formula
        {
            get => P?.Formula?.ToText(0, index, ReferenceStyle.R1C1) ?? "";
            set
            {
                if (index < 0) return;
                D.Formula = string.IsNullOrWhiteSpace(value) ? null : Spread.Formula.Parse(value, 0, index, sheet.ReferenceStyle);
                sheet.Version++;
                sheet.Touch();
            }
        }

        /// <summary>Deletes this column.</summary>
        public void Remove()
        {
            if (index < 0) return;
            if (axis == sheet.ColAxis) sheet.RemoveColumns(index, 1);
            else if (axis == sheet.HeaderColAxis) { axis.Remove(index, 1); sheet.RowHeaderData.RemoveCols(index, 1); sheet.Touch(); }
        }
    }

    /// <summary>The column-header area of a sheet.</summary>
    public class ColumnHeader
    {
        private readonly SheetView sheet;
        internal ColumnHeader(SheetView sheet) { this.sheet = sheet; }

        public Cells Cells => new Cells(sheet, Area.ColumnHeader);
        public Rows Rows => new Rows(sheet, sheet.HeaderRowAxis, Area.ColumnHeader);
        public Columns Columns => new Columns(sheet, sheet.ColAxis, Area.Data);
        public StyleInfo DefaultStyle { get; } = new StyleInfo();
        public bool Visible { get; set; } = true;
        public int AutoTextIndex { get; set; } = -1;
        internal HeaderAutoText AutoText = HeaderAutoText.Letters;
        internal int LabelRow => AutoTextIndex >= 0 && AutoTextIndex < sheet.HeaderRowAxis.Count ? AutoTextIndex : sheet.HeaderRowAxis.Count - 1;

        public int RowCount
        {
            get => sheet.HeaderRowAxis.Count;
            set { sheet.HeaderRowAxis.Count = value; sheet.HeaderData.TruncateRows(value); sheet.Touch(); }
        }
    }

    /// <summary>The row-header area of a sheet.</summary>
    public class RowHeader
    {
        private readonly SheetView sheet;
        internal RowHeader(SheetView sheet) { this.sheet = sheet; }

        public Cells Cells => new Cells(sheet, Area.RowHeader);
        public Rows Rows => new Rows(sheet, sheet.RowAxis, Area.Data);
        public Columns Columns => new Columns(sheet, sheet.HeaderColAxis, Area.RowHeader);
        public StyleInfo DefaultStyle { get; } = new StyleInfo();
        public bool Visible { get; set; } = true;
        public int AutoTextIndex { get; set; } = -1;
        public HeaderAutoText AutoText { get; set; } = HeaderAutoText.Numbers;
        internal int LabelColumn => AutoTextIndex >= 0 && AutoTextIndex < sheet.HeaderColAxis.Count ? AutoTextIndex : sheet.HeaderColAxis.Count - 1;

        public int ColumnCount
        {
            get => sheet.HeaderColAxis.Count;
            set { sheet.HeaderColAxis.Count = value; sheet.RowHeaderData.TruncateCols(value); sheet.Touch(); }
        }
    }

    /// <summary>Margins of a printed page, in hundredths of an inch.</summary>
    public class PrintMargin
    {
        public int Left { get; set; }
        public int Top { get; set; }
        /// <summary>
        /// Right and Bottom are fixed at zero and cannot be set from outside, unlike the real
        /// PrintMargin, where they are settable like Left and Top.
        /// </summary>
        internal int Right = 0, Bottom = 0;
    }

    /// <summary>How a sheet prints (see FpSpread.PrintSheet).</summary>
    public class PrintInfo
    {
        public string Header { get; set; } = "";
        public string Footer { get; set; } = "";
        public string JobName { get; set; } = "";
        public string Printer { get; set; } = "";
        public bool UseMax { get; set; } = true;
        public bool ShowShadows { get; set; }
        public bool ShowBorder { get; set; } = true;
        public bool ShowColor { get; set; } = true;
        public bool ShowPrintDialog { get; set; }
        public bool Preview { get; set; }
        public bool UseSmartPrint { get; set; }
        public PrintMargin Margin { get; } = new PrintMargin();
        public PrintOrientation Orientation { get; set; } = PrintOrientation.Auto;
        public System.Drawing.Printing.PaperSize PaperSize { get; set; }
        public PrintType PrintType { get; set; } = PrintType.All;
        public int PageStart { get; set; } = 1;
        public int PageEnd { get; set; } = 1;
    }
}
