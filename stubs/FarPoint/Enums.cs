// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// the enumerations the program's grids use.
namespace FarPoint.Win
{
    public enum VisualStyles { Auto, On, Off }
    public enum ButtonAlign { Left, Right }
    public enum ComplexBorderSideStyle { None, ThinLine, MediumLine, ThickLine }
}

namespace FarPoint.Win.Spread
{
    public enum CellHorizontalAlignment { General, Left, Center, Right }
    public enum CellVerticalAlignment { General, Top, Center, Bottom }
    public enum ClipboardOptions { AllHeaders, NoHeaders, RowHeaders, ColumnHeaders }
    public enum GridLineType { None, Flat, Raised, Lowered }
    public enum GridLines { None, Horizontal, Vertical, Both }
    public enum HeaderAutoText { Blank, Numbers, Letters }
    public enum NoteStyle { Hidden, CellTip, StickyNote, FloatingNote, YellowPaperWithBlackText }
    public enum OperationMode { Normal, ReadOnly, RowMode, SingleSelect, MultiSelect, ExtendedSelect }
    public enum PrintOrientation { Auto, Portrait, Landscape }
    public enum PrintType { All, CurrentPage, PageRange, CellRange }
    public enum ScrollBarPolicy { AsNeeded, Never, Always }
    public enum SelectionBlockOptions { None = 0, Cells = 1, Rows = 2, Columns = 4, Sheet = 8 }
    public enum SplitBoxPolicy { AsNeeded, Never, Always }
    public enum TextTipPolicy { Off, Floating, Fixed, FixedFocus }
}

namespace FarPoint.Win.Spread.Model
{
    public enum IncludeHeaders { None, RowHeadersCustomOnly, ColumnHeadersCustomOnly, BothCustomOnly }
    public enum ReferenceStyle { Default, A1, R1C1 }
    public enum SelectionPolicy { Single, Range, MultiRange }
    public enum SelectionUnit { Cell, Row, Column }
}

namespace FarPoint.Win.Spread.CellType
{
    public enum CharacterSet { Ascii, AllIME, AlphaNumeric, Alpha, Numeric }
    public enum DateTimeEditorValue { DateTime, TimeSpan, String }
    public enum DateTimeFormat { ShortDate, LongDate, ShortDateWithTime, TimeOnly, UserDefined }
}
