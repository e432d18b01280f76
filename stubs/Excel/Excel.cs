// Stand-in for the Excel primary interop assembly (Microsoft.Office.Interop.Excel) and the Excel
// application behind it. Excel can't run here, so these classes open, read, write and save the real
// .xls / .xlsx file through NPOI. Only the types and members 004_XBRL calls are here; the values come
// back as Excel automation gives them (Value: Double / String / Boolean / Date or Nothing, Value2 the
// same with dates as Double, Text the displayed text). They are plain objects, not COM objects:
// Marshal.ReleaseComObject refuses them with an ArgumentException, which the callers' releaseObject
// helpers catch.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using NPOI.HSSF.UserModel;
using NPOI.SS;
using NPOI.SS.UserModel;
using NPOI.SS.Util;

namespace Microsoft.Office.Interop.Excel
{
    public class Application
    {
        private readonly Workbooks _workbooks;
        internal Workbook ActiveWorkbook;

        public Application()
        {
            _workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks => _workbooks;

        /// <summary>Sheets of the active workbook.</summary>
        public Sheets Sheets => ActiveWorkbook?.Sheets;

        /// <summary>There is no window to show; the value is only kept.</summary>
        public bool Visible { get; set; }

        public void Quit()
        {
            _workbooks.CloseAll();
            ActiveWorkbook = null;
        }
    }

    public class ApplicationClass : Application
    {
    }

    public class Workbooks
    {
        private readonly Application _app;
        private readonly List<Workbook> _open = new List<Workbook>();

        internal Workbooks(Application app)
        {
            _app = app;
        }

        public Workbook Open(string Filename)
        {
            string path = Path.GetFullPath(Filename);
            if (!File.Exists(path))
                throw new COMException("'" + Filename + "' could not be found. Check the spelling of the file name, and verify that the file location is correct.", unchecked((int)0x800A03EC));
            IWorkbook book;
            using (var ms = new MemoryStream(File.ReadAllBytes(path)))
                book = WorkbookFactory.Create(ms);
            var wb = new Workbook(_app, book, path);
            _open.Add(wb);
            _app.ActiveWorkbook = wb;
            return wb;
        }

        internal void Remove(Workbook wb)
        {
            _open.Remove(wb);
            if (_app.ActiveWorkbook == wb)
                _app.ActiveWorkbook = _open.Count > 0 ? _open[_open.Count - 1] : null;
        }

        internal void CloseAll()
        {
            _open.Clear();
        }
    }

    public class Workbook
    {
        private readonly Application _app;
        internal readonly IWorkbook Book;
        internal readonly string Path;
        private readonly Sheets _sheets;
        private IFormulaEvaluator _evaluator;
        internal readonly DataFormatter Formatter = new DataFormatter();

        internal Workbook(Application app, IWorkbook book, string path)
        {
            _app = app;
            Book = book;
            Path = path;
            _sheets = new Sheets(this);
            Saved = true;
        }

        public Sheets Sheets => _sheets;

        /// <summary>Excel shows a formula's computed result; a file written by another program may
        /// hold no cached result, so the formula is worked out here (the cached one is kept when
        /// NPOI can't evaluate it).</summary>
        internal CellValue Evaluate(ICell cell)
        {
            try
            {
                if (_evaluator == null) _evaluator = Book.GetCreationHelper().CreateFormulaEvaluator();
                return _evaluator.Evaluate(cell);
            }
            catch (Exception)
            {
                return null;
            }
        }

        internal void Changed()
        {
            Saved = false;
            _evaluator?.ClearAllCachedResultValues();
        }

        /// <summary>False once a cell or sheet was changed; setting True drops the changes on Close.</summary>
        public bool Saved { get; set; }

        public void Activate()
        {
            _app.ActiveWorkbook = this;
        }

        /// <summary>Close(True) writes the workbook back to its file; Close() and Close(False) drop the changes.</summary>
        public void Close(object SaveChanges = null)
        {
            bool save = SaveChanges != null && SaveChanges != Type.Missing && Convert.ToBoolean(SaveChanges);
            if (save)
            {
                using (var ms = new MemoryStream())
                {
                    Book.Write(ms, true);
                    File.WriteAllBytes(Path, ms.ToArray());
                }
                Saved = true;
            }
            _app.Workbooks.Remove(this);
        }
    }

    public class Sheets : IEnumerable
    {
        private readonly Workbook _wb;
        private readonly Dictionary<ISheet, Worksheet> _wrappers = new Dictionary<ISheet, Worksheet>();

        internal Sheets(Workbook wb)
        {
            _wb = wb;
        }

        internal Worksheet Wrap(ISheet s)
        {
            if (!_wrappers.TryGetValue(s, out var ws))
            {
                ws = new Worksheet(_wb, s);
                _wrappers[s] = ws;
            }
            return ws;
        }

        public int Count => _wb.Book.NumberOfSheets;

        /// <summary>By name (case-insensitive, as Excel) or by 1-based position.</summary>
        public Worksheet this[object Index]
        {
            get
            {
                if (Index is string name)
                {
                    for (int i = 0; i < _wb.Book.NumberOfSheets; i++)
                        if (string.Equals(_wb.Book.GetSheetName(i), name, StringComparison.OrdinalIgnoreCase))
                            return Wrap(_wb.Book.GetSheetAt(i));
                }
                else if (Index != null)
                {
                    int n = Convert.ToInt32(Index);
                    if (n >= 1 && n <= _wb.Book.NumberOfSheets)
                        return Wrap(_wb.Book.GetSheetAt(n - 1));
                }
                throw new COMException("Invalid index.", unchecked((int)0x8002000B));
            }
        }

        /// <summary>Adds an empty worksheet before or after the given one (at the front when neither is given).</summary>
        public Worksheet Add(object Before = null, object After = null)
        {
            int n = 1;
            string name;
            do { name = "Sheet" + n++; } while (_wb.Book.GetSheetIndex(name) >= 0);
            ISheet s = _wb.Book.CreateSheet(name);
            int pos = 0;
            if (After is Worksheet a) pos = _wb.Book.GetSheetIndex(a.Inner) + 1;
            else if (Before is Worksheet b) pos = _wb.Book.GetSheetIndex(b.Inner);
            _wb.Book.SetSheetOrder(name, pos);
            _wb.Changed();
            return Wrap(s);
        }

        public IEnumerator GetEnumerator()
        {
            for (int i = 0; i < _wb.Book.NumberOfSheets; i++)
                yield return Wrap(_wb.Book.GetSheetAt(i));
        }
    }

    public class Worksheet
    {
        internal readonly Workbook Parent;
        internal readonly ISheet Inner;

        internal Worksheet(Workbook wb, ISheet sheet)
        {
            Parent = wb;
            Inner = sheet;
        }

        internal int MaxRows => Parent.Book is HSSFWorkbook ? SpreadsheetVersion.EXCEL97.MaxRows : SpreadsheetVersion.EXCEL2007.MaxRows;
        internal int MaxColumns => Parent.Book is HSSFWorkbook ? SpreadsheetVersion.EXCEL97.MaxColumns : SpreadsheetVersion.EXCEL2007.MaxColumns;

        public string Name
        {
            get => Inner.SheetName;
            set
            {
                Parent.Book.SetSheetName(Parent.Book.GetSheetIndex(Inner), value);
                Parent.Changed();
            }
        }

        /// <summary>All cells of the sheet; Cells(row, column) is 1-based.</summary>
        public Range Cells => new CellRange(this, 1, 1, MaxRows, MaxColumns, false);

        /// <summary>All rows of the sheet; Rows.Count is the sheet's row count (65,536 in .xls, 1,048,576 in .xlsx).</summary>
        public Range Rows => new CellRange(this, 1, 1, MaxRows, MaxColumns, true);

        /// <summary>From the first to the last cell in use.</summary>
        public Range UsedRange
        {
            get
            {
                int firstRow = Inner.FirstRowNum, lastRow = Inner.LastRowNum, firstCol = int.MaxValue, lastCol = 0;
                for (int r = firstRow; r <= lastRow; r++)
                {
                    IRow row = Inner.GetRow(r);
                    if (row == null || row.LastCellNum <= 0) continue;
                    firstCol = Math.Min(firstCol, row.FirstCellNum);
                    lastCol = Math.Max(lastCol, row.LastCellNum - 1);
                }
                if (firstCol == int.MaxValue) return new CellRange(this, 1, 1, 1, 1, false);
                return new CellRange(this, firstRow + 1, firstCol + 1, lastRow + 1, lastCol + 1, false);
            }
        }

        /// <summary>Range("B5") or Range("B5", "K5") by A1 address.</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            return CellRange.FromAddresses(this, 1, 1, Cell1, Cell2);
        }
    }

    /// <summary>A block of cells. As in the interop assembly, Range is an interface and its default
    /// member Item answers an Object, so the callers' Cells(r, c).Text binds late to the cell.</summary>
    public interface Range
    {
        /// <summary>Cells(row, column), relative to the range's top-left cell, 1-based; setting it sets the cell's value.</summary>
        object this[object RowIndex, object ColumnIndex] { get; set; }
        Range Range(object Cell1, object Cell2 = null);
        Range Rows { get; }
        /// <summary>Row number of the range's top-left cell, 1-based.</summary>
        int Row { get; }
        /// <summary>Number of rows for a Rows range, number of cells otherwise.</summary>
        int Count { get; }
        /// <summary>Raw value of the top-left cell; dates come back as Date.</summary>
        object Value { get; }
        /// <summary>Raw value of the top-left cell; dates stay Double.</summary>
        object Value2 { get; }
        /// <summary>Text the cell shows (number format applied).</summary>
        object Text { get; }
        /// <summary>The cell's comment, or Nothing when it has none.</summary>
        Comment Comment { get; }
        /// <summary>True when every cell of the range is locked, False when none is, DBNull when mixed.</summary>
        object Locked { get; }
    }

    internal class CellRange : Range
    {
        internal readonly Worksheet Sheet;
        internal readonly int Row1, Col1, Row2, Col2;
        private readonly bool _rows;

        internal CellRange(Worksheet sheet, int row1, int col1, int row2, int col2, bool rows)
        {
            Sheet = sheet;
            Row1 = row1; Col1 = col1; Row2 = row2; Col2 = col2;
            _rows = rows;
        }

        internal static CellRange FromAddresses(Worksheet ws, int baseRow, int baseCol, object cell1, object cell2)
        {
            var parts = Convert.ToString(cell1).Split(':');
            var a = new CellReference(parts[0]);
            var b = cell2 != null && cell2 != Type.Missing ? new CellReference(Convert.ToString(cell2))
                  : parts.Length > 1 ? new CellReference(parts[1]) : a;
            int r1 = baseRow + Math.Min(a.Row, b.Row), c1 = baseCol + Math.Min(a.Col, b.Col);
            int r2 = baseRow + Math.Max(a.Row, b.Row), c2 = baseCol + Math.Max(a.Col, b.Col);
            return new CellRange(ws, r1, c1, r2, c2, false);
        }

        public object this[object RowIndex, object ColumnIndex]
        {
            get => Cell(RowIndex, ColumnIndex);
            set => Cell(RowIndex, ColumnIndex).SetValue(value is CellRange other ? other.Value : value);
        }

        private CellRange Cell(object rowIndex, object columnIndex)
        {
            int r = Row1 + Convert.ToInt32(rowIndex) - 1;
            int c = Col1 + ColumnIndexOf(columnIndex) - 1;
            return new CellRange(Sheet, r, c, r, c, false);
        }

        private static int ColumnIndexOf(object column)
        {
            if (column is string s && s.Length > 0 && !char.IsDigit(s[0]))
                return CellReference.ConvertColStringToIndex(s) + 1;
            return Convert.ToInt32(column);
        }

        public Range Range(object Cell1, object Cell2 = null)
        {
            return FromAddresses(Sheet, Row1, Col1, Cell1, Cell2);
        }

        public Range Rows => new CellRange(Sheet, Row1, Col1, Row2, Col2, true);

        public int Row => Row1;

        public int Count
        {
            get
            {
                long rows = Row2 - Row1 + 1, cols = Col2 - Col1 + 1;
                if (_rows) return (int)rows;
                return checked((int)(rows * cols));
            }
        }

        private ICell GetCell()
        {
            IRow row = Sheet.Inner.GetRow(Row1 - 1);
            return row?.GetCell(Col1 - 1);
        }

        public object Value
        {
            get => CellValue(GetCell(), true, Sheet.Parent);
        }

        public object Value2
        {
            get => CellValue(GetCell(), false, Sheet.Parent);
        }

        public object Text
        {
            get
            {
                ICell cell = GetCell();
                switch (CellValue(cell, false, Sheet.Parent))
                {
                    case null: return "";
                    case double d: return Sheet.Parent.Formatter.FormatRawCellContents(d, cell.CellStyle.DataFormat, cell.CellStyle.GetDataFormatString());
                    case bool b: return b ? "TRUE" : "FALSE";
                    case int error: return FormulaError.ForInt((byte)(error - ErrorBase)).String;
                    case object v: return v.ToString();
                }
            }
        }

        public Comment Comment
        {
            get
            {
                IComment c = GetCell()?.CellComment ?? Sheet.Inner.GetCellComment(new CellAddress(Row1 - 1, Col1 - 1));
                return c == null ? null : new Comment(c);
            }
        }

        public object Locked
        {
            get
            {
                bool? all = null;
                for (int r = Row1; r <= Row2; r++)
                    for (int c = Col1; c <= Col2; c++)
                    {
                        bool l = IsLocked(r, c);
                        if (all == null) all = l;
                        else if (all != l) return DBNull.Value;
                    }
                return all ?? true;
            }
        }

        private bool IsLocked(int r, int c)
        {
            IRow row = Sheet.Inner.GetRow(r - 1);
            ICellStyle style = row?.GetCell(c - 1)?.CellStyle ?? row?.RowStyle ?? Sheet.Inner.GetColumnStyle(c - 1);
            return style == null || style.IsLocked;
        }

        private static object CellValue(ICell cell, bool dates, Workbook wb)
        {
            if (cell == null) return null;
            if (cell.CellType == CellType.Formula)
            {
                CellValue v = wb.Evaluate(cell);
                switch (v?.CellType ?? cell.CachedFormulaResultType)
                {
                    case CellType.Numeric:
                        double d = v != null ? v.NumberValue : cell.NumericCellValue;
                        if (dates && DateUtil.IsADateFormat(cell.CellStyle.DataFormat, cell.CellStyle.GetDataFormatString()) && DateUtil.IsValidExcelDate(d))
                            return DateUtil.GetJavaDate(d);
                        return d;
                    case CellType.String: return v != null ? v.StringValue : cell.StringCellValue;
                    case CellType.Boolean: return v != null ? v.BooleanValue : cell.BooleanCellValue;
                    case CellType.Error: return ErrorCode(v != null ? (byte)v.ErrorValue : cell.ErrorCellValue);
                    default: return null;
                }
            }
            switch (cell.CellType)
            {
                case CellType.Numeric:
                    if (dates && DateUtil.IsCellDateFormatted(cell)) return cell.DateCellValue;
                    return cell.NumericCellValue;
                case CellType.String:
                    string s = cell.StringCellValue;
                    return s.Length == 0 ? null : s;
                case CellType.Boolean: return cell.BooleanCellValue;
                case CellType.Error: return ErrorCode(cell.ErrorCellValue);
                default: return null;
            }
        }

        // Excel hands an error cell to .NET as the Int32 CVErr code (e.g. #N/A = -2146826246).
        private const int ErrorBase = unchecked((int)0x800A07D0);
        private static int ErrorCode(byte code) => ErrorBase + code;

        internal void SetValue(object value)
        {
            for (int r = Row1; r <= Row2; r++)
                for (int c = Col1; c <= Col2; c++)
                {
                    IRow row = Sheet.Inner.GetRow(r - 1) ?? Sheet.Inner.CreateRow(r - 1);
                    ICell cell = row.GetCell(c - 1) ?? row.CreateCell(c - 1);
                    switch (value)
                    {
                        case null: cell.SetBlank(); break;
                        case bool b: cell.SetCellValue(b); break;
                        case DateTime d: cell.SetCellValue(d); break;
                        case string s:
                            // Excel takes text that reads as a number as a number.
                            if (s.Length == 0) cell.SetBlank();
                            else if (double.TryParse(s, System.Globalization.NumberStyles.Float | System.Globalization.NumberStyles.AllowThousands, System.Globalization.CultureInfo.CurrentCulture, out double num))
                                cell.SetCellValue(num);
                            else cell.SetCellValue(s);
                            break;
                        case IConvertible n when !(value is char):
                            cell.SetCellValue(n.ToDouble(System.Globalization.CultureInfo.CurrentCulture));
                            break;
                        default: cell.SetCellValue(Convert.ToString(value)); break;
                    }
                }
            Sheet.Parent.Changed();
        }
    }

    /// <summary>A cell's note. Its text comes out through ToString and CStr.</summary>
    public class Comment : IConvertible
    {
        private readonly string _text;

        internal Comment(IComment inner)
        {
            _text = inner.String?.String ?? "";
        }

        public override string ToString() => _text;

        /// <summary>The note's text.</summary>
        public string Text() => _text;

        // CStr(comment) goes through IConvertible in the VB runtime.
        TypeCode IConvertible.GetTypeCode() => TypeCode.String;
        string IConvertible.ToString(IFormatProvider provider) => _text;
        object IConvertible.ToType(Type conversionType, IFormatProvider provider) => Convert.ChangeType(_text, conversionType, provider);
        bool IConvertible.ToBoolean(IFormatProvider provider) => Convert.ToBoolean(_text, provider);
        byte IConvertible.ToByte(IFormatProvider provider) => Convert.ToByte(_text, provider);
        char IConvertible.ToChar(IFormatProvider provider) => Convert.ToChar(_text, provider);
        DateTime IConvertible.ToDateTime(IFormatProvider provider) => Convert.ToDateTime(_text, provider);
        decimal IConvertible.ToDecimal(IFormatProvider provider) => Convert.ToDecimal(_text, provider);
        double IConvertible.ToDouble(IFormatProvider provider) => Convert.ToDouble(_text, provider);
        short IConvertible.ToInt16(IFormatProvider provider) => Convert.ToInt16(_text, provider);
        int IConvertible.ToInt32(IFormatProvider provider) => Convert.ToInt32(_text, provider);
        long IConvertible.ToInt64(IFormatProvider provider) => Convert.ToInt64(_text, provider);
        sbyte IConvertible.ToSByte(IFormatProvider provider) => Convert.ToSByte(_text, provider);
        float IConvertible.ToSingle(IFormatProvider provider) => Convert.ToSingle(_text, provider);
        ushort IConvertible.ToUInt16(IFormatProvider provider) => Convert.ToUInt16(_text, provider);
        uint IConvertible.ToUInt32(IFormatProvider provider) => Convert.ToUInt32(_text, provider);
        ulong IConvertible.ToUInt64(IFormatProvider provider) => Convert.ToUInt64(_text, provider);
    }
}
