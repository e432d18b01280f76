// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// borders, grid lines, skins, styles, tip appearance and the event-argument classes.
using System;
using System.Drawing;

namespace FarPoint.Win
{
    /// <summary>A cell border the grid draws around a cell.</summary>
    public interface IBorder
    {
    }

    internal static class Borders
    {
        public static void Draw(this IBorder border, Graphics g, Rectangle r)
        {
            if (border is LineBorder lb) lb.Draw(g, r);
            else if (border is ComplexBorder cb) cb.Draw(g, r);
        }
    }

    public class LineBorder : IBorder
    {
        internal readonly Color Color;
        internal readonly int Thickness;
        internal readonly bool Left, Top, Right, Bottom;

        public LineBorder(Color color) : this(color, 1, true, true, true, true) { }

        public LineBorder(Color color, int thickness, bool left, bool top, bool right, bool bottom)
        {
            Color = color; Thickness = Math.Max(1, thickness); Left = left; Top = top; Right = right; Bottom = bottom;
        }

        internal void Draw(Graphics g, Rectangle r)
        {
            using (var p = new Pen(Color, Thickness))
            {
                if (Left) g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1);
                if (Top) g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top);
                if (Right) g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1);
                if (Bottom) g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1);
            }
        }
    }

    public class ComplexBorderSide
    {
        internal readonly ComplexBorderSideStyle Style;
        public ComplexBorderSide(ComplexBorderSideStyle style) { Style = style; }
        /// <summary>
        /// Side styles other than ThinLine, MediumLine and ThickLine get width 0 here, so Draw
        /// paints nothing for them, whereas FarPoint draws its other side styles as well.
        /// </summary>
        internal int Width => Style == ComplexBorderSideStyle.ThickLine ? 3 : Style == ComplexBorderSideStyle.MediumLine ? 2 : Style == ComplexBorderSideStyle.ThinLine ? 1 : 0;
    }

    /// <summary>A border with the same side on all four edges.</summary>
    public class ComplexBorder : IBorder
    {
        internal readonly ComplexBorderSide Side;
        public ComplexBorder(ComplexBorderSide side) { Side = side; }

        internal void Draw(Graphics g, Rectangle r)
        {
            if (Side == null || Side.Width == 0) return;
            // Every ComplexBorder is drawn here as one black rectangle of the side's width;
            // FarPoint's ComplexBorderSide also carries a colour, which this stub's side has no
            // place for.
            using (var p = new Pen(Color.Black, Side.Width)) g.DrawRectangle(p, r.Left, r.Top, r.Width - 1, r.Height - 1);
        }
    }

    /// <summary>Images a check box cell shows.</summary>
    public class Picture
    {
        public Image True { get; set; }
    }
}

namespace FarPoint.Win.Spread
{
    public class TipAppearance
    {
        public Color BackColor { get; set; } = SystemColors.Info;
        public Color ForeColor { get; set; } = SystemColors.InfoText;
        public Font Font { get; set; }
    }

    public class GridLine
    {
        internal readonly GridLineType Type;
        internal readonly Color Color, HighlightColor, ShadowColor;
        internal readonly int Width;

        public GridLine(GridLineType type, Color color) : this(type, color, SystemColors.ControlLightLight, SystemColors.ControlDark, 1) { }

        public GridLine(GridLineType type, Color color, Color highlightColor, Color shadowColor, int width)
        {
            Type = type; Color = color; HighlightColor = highlightColor; ShadowColor = shadowColor; Width = width;
        }
    }

    /// <summary>A named set of sheet colours; the grid paints with the colours it holds.</summary>
    public class SheetSkin
    {
        internal readonly string Name;
        internal readonly Color BackColor, CellBackColor, CellForeColor, GridLineColor, HeaderBackColor, HeaderForeColor,
            SelectionBackColor, SelectionForeColor, EvenRowBackColor, OddRowBackColor;
        internal readonly GridLines GridLines;

        /// <summary>
        /// The five trailing bool arguments (flat headers, bold header font, header visibility) are
        /// dropped here, while the FarPoint skin keeps them and applies them to the sheet along
        /// with its colours.
        /// </summary>
        public SheetSkin(string name, Color backColor, Color cellBackColor, Color cellForeColor, Color gridLineColor,
            GridLines gridLines, Color headerBackColor, Color headerForeColor, Color selectionBackColor, Color selectionForeColor,
            Color evenRowBackColor, Color oddRowBackColor, bool flatColumnHeader, bool flatRowHeader, bool headerFontBold,
            bool showColumnHeader, bool showRowHeader)
        {
            Name = name; BackColor = backColor; CellBackColor = cellBackColor; CellForeColor = cellForeColor;
            GridLineColor = gridLineColor; GridLines = gridLines; HeaderBackColor = headerBackColor;
            HeaderForeColor = headerForeColor; SelectionBackColor = selectionBackColor; SelectionForeColor = selectionForeColor;
            EvenRowBackColor = evenRowBackColor; OddRowBackColor = oddRowBackColor;
        }
    }

    /// <summary>A style of a sheet area (header, corner, data area).</summary>
    public class StyleInfo
    {
        public Color BackColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public string Parent { get; set; }
        public VisualStyles VisualStyles { get; set; } = VisualStyles.Auto;
    }

    public class CellClickEventArgs : EventArgs
    {
        internal CellClickEventArgs(int row, int column, System.Windows.Forms.MouseButtons button, bool columnHeader, bool rowHeader)
        { Row = row; Column = column; Button = button; ColumnHeader = columnHeader; RowHeader = rowHeader; }
        public int Row { get; }
        public int Column { get; }
        internal readonly System.Windows.Forms.MouseButtons Button;
        internal readonly bool ColumnHeader, RowHeader;
    }

    public class EditorNotifyEventArgs : EventArgs
    {
        internal EditorNotifyEventArgs(int row, int column, System.Windows.Forms.Control editingControl)
        { Row = row; Column = column; EditingControl = editingControl; }
        public int Row { get; }
        public int Column { get; }
        internal readonly System.Windows.Forms.Control EditingControl;
    }

    public class EnterCellEventArgs : EventArgs
    {
        internal EnterCellEventArgs(int row, int column) { Row = row; Column = column; }
        public int Row { get; }
        public int Column { get; }
    }

    public class ChangeEventArgs : EventArgs
    {
        internal ChangeEventArgs(int row, int column) { Row = row; Column = column; }
        public int Row { get; }
        public int Column { get; }
    }

    public class AdvanceEventArgs : EventArgs
    {
        internal AdvanceEventArgs(bool advanceNext) { AdvanceNext = advanceNext; }
        public bool AdvanceNext { get; }
    }

    public class SheetViewEventArgs : EventArgs
    {
        internal SheetViewEventArgs(int row, int column) { Row = row; Column = column; }
        public int Row { get; }
        public int Column { get; }
    }

    public class ActiveSheetChangingEventArgs : EventArgs
    {
        internal ActiveSheetChangingEventArgs(int activeSheetIndex, int newActiveSheetIndex)
        { ActiveSheetIndex = activeSheetIndex; NewActiveSheetIndex = newActiveSheetIndex; }
        internal readonly int ActiveSheetIndex, NewActiveSheetIndex;
    }

    public delegate void CellClickEventHandler(object sender, CellClickEventArgs e);
    public delegate void EditorNotifyEventHandler(object sender, EditorNotifyEventArgs e);
    public delegate void EnterCellEventHandler(object sender, EnterCellEventArgs e);
    public delegate void ChangeEventHandler(object sender, ChangeEventArgs e);
    public delegate void AdvanceEventHandler(object sender, AdvanceEventArgs e);
    public delegate void SheetViewEventHandler(object sender, SheetViewEventArgs e);
    public delegate void ActiveSheetChangingEventHandler(object sender, ActiveSheetChangingEventArgs e);
}
