// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// the storage behind a sheet (cells of the data area and of both headers, rows, columns).
using System;
using System.Collections.Generic;
using System.Drawing;
using FarPoint.Win.Spread.CellType;

namespace FarPoint.Win.Spread
{
    /// <summary>Everything one cell holds.</summary>
    internal sealed class CellData
    {
        public object Value;
        public Formula Formula;
        public object Tag;
        public string Note;
        public bool? Locked;
        public bool? TabStop;
        public Color BackColor = Color.Empty;
        public Color ForeColor = Color.Empty;
        public Font Font;
        public ICellType CellType;
        public CellHorizontalAlignment? HAlign;
        public CellVerticalAlignment? VAlign;
        public IBorder Border;
        public int RowSpan = 1, ColumnSpan = 1;
        public Color NoteIndicatorColor = Color.Red;
        public NoteStyle NoteStyle = NoteStyle.CellTip;
        public IFormatProvider ParseFormatInfo;
        public string ParseFormatString;
        public VisualStyles VisualStyles = VisualStyles.Auto;

        // formula result cache, valid while CachedVersion equals the sheet's data version
        public object Cached;
        public int CachedVersion = -1;

        public bool HasData => Formula != null || !(Value == null || Value is DBNull || (Value is string s && s.Length == 0));

        public CellData Copy(bool dataOnly, CellData into)
        {
            var d = into ?? new CellData();
            d.Value = Value; d.Formula = Formula; d.Note = Note; d.Tag = Tag;
            if (!dataOnly)
            {
                d.Locked = Locked; d.TabStop = TabStop; d.BackColor = BackColor; d.ForeColor = ForeColor; d.Font = Font;
                d.CellType = CellType; d.HAlign = HAlign; d.VAlign = VAlign; d.Border = Border;
                d.RowSpan = RowSpan; d.ColumnSpan = ColumnSpan; d.NoteIndicatorColor = NoteIndicatorColor; d.NoteStyle = NoteStyle;
                d.ParseFormatInfo = ParseFormatInfo; d.ParseFormatString = ParseFormatString; d.VisualStyles = VisualStyles;
            }
            d.CachedVersion = -1;
            return d;
        }
    }

    /// <summary>Everything one row or column holds.</summary>
    internal sealed class AxisData
    {
        public float Size = -1;
        public bool Visible = true;
        public object Tag;
        public ICellType CellType;
        public Color BackColor = Color.Empty;
        public Color ForeColor = Color.Empty;
        public Font Font;
        public bool? Locked;
        public bool? TabStop;
        public CellHorizontalAlignment? HAlign;
        public CellVerticalAlignment? VAlign;
        public IBorder Border;
        public Formula Formula;
        public bool Resizable = true;
        public bool AllowAutoFilter, AllowAutoSort;
        public VisualStyles VisualStyles = VisualStyles.Auto;
    }

    /// <summary>The rows or the columns of an area: their count, their data, a default and a base size.</summary>
    internal sealed class Axis
    {
        public readonly List<AxisData> Items = new List<AxisData>();
        public readonly AxisData Default = new AxisData();
        public float BaseSize;

        public Axis(float baseSize) { BaseSize = baseSize; }

        public int Count
        {
            get => Items.Count;
            set
            {
                if (value < 0) value = 0;
                if (value < Items.Count) Items.RemoveRange(value, Items.Count - value);
                while (Items.Count < value) Items.Add(null);
            }
        }

        public AxisData Peek(int i) => i >= 0 && i < Items.Count ? Items[i] : null;

        public AxisData Get(int i)
        {
            if (i < 0) return Default;
            if (i >= Items.Count) Count = i + 1;
            return Items[i] ?? (Items[i] = new AxisData());
        }

        public float SizeOf(int i)
        {
            var a = Peek(i);
            if (a != null && !a.Visible) return 0;
            if (a != null && a.Size >= 0) return a.Size;
            return Default.Size >= 0 ? Default.Size : BaseSize;
        }

        public bool IsVisible(int i) { var a = Peek(i); return a == null || a.Visible; }

        public void Insert(int at, int count)
        {
            if (at > Items.Count) Count = at;
            Items.InsertRange(at, new AxisData[count]);
        }

        public void Remove(int at, int count)
        {
            if (at >= Items.Count) return;
            Items.RemoveRange(at, Math.Min(count, Items.Count - at));
        }
    }

    /// <summary>The cells of one area (data, column header or row header) of a sheet.</summary>
    internal sealed class CellStore
    {
        public readonly Axis Rows, Cols;
        private readonly List<List<CellData>> data = new List<List<CellData>>();

        public CellStore(Axis rows, Axis cols) { Rows = rows; Cols = cols; }

        public CellData Peek(int r, int c)
        {
            if (r < 0 || c < 0 || r >= data.Count) return null;
            var row = data[r];
            return row != null && c < row.Count ? row[c] : null;
        }

        public CellData Get(int r, int c)
        {
            if (r < 0 || c < 0) throw new ArgumentOutOfRangeException(r < 0 ? "row" : "column");
            while (data.Count <= r) data.Add(null);
            var row = data[r] ?? (data[r] = new List<CellData>());
            while (row.Count <= c) row.Add(null);
            return row[c] ?? (row[c] = new CellData());
        }

        public void Clear(int r, int c)
        {
            if (r < data.Count && data[r] != null && c < data[r].Count) data[r][c] = null;
        }

        public int RowsStored => data.Count;

        public IEnumerable<KeyValuePair<Point, CellData>> All()
        {
            for (int r = 0; r < data.Count; r++)
            {
                var row = data[r];
                if (row == null) continue;
                for (int c = 0; c < row.Count; c++)
                    if (row[c] != null) yield return new KeyValuePair<Point, CellData>(new Point(c, r), row[c]);
            }
        }

        public void TruncateRows(int count) { if (count < data.Count) data.RemoveRange(count, data.Count - count); }

        public void TruncateCols(int count)
        {
            foreach (var row in data)
                if (row != null && count < row.Count) row.RemoveRange(count, row.Count - count);
        }

        public void InsertRows(int at, int count)
        {
            if (at >= data.Count) return;
            data.InsertRange(at, new List<CellData>[count]);
        }

        public void RemoveRows(int at, int count)
        {
            if (at >= data.Count) return;
            data.RemoveRange(at, Math.Min(count, data.Count - at));
        }

        public void RemoveCols(int at, int count)
        {
            foreach (var row in data)
                if (row != null && at < row.Count) row.RemoveRange(at, Math.Min(count, row.Count - at));
        }
    }
}
