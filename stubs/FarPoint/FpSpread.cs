// Stands in for the commercial FarPoint Spread for Windows Forms grid control:
// the grid control itself, which paints its active sheet, lets a user select cells, type into
// them and move with Tab/Enter/arrows, and raises the events the forms handle.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;

namespace FarPoint.Win.Spread
{
    public partial class FpSpread : Control, ISupportInitialize
    {
        private readonly SheetViewCollection sheets;
        private int activeSheetIndex;
        private readonly VScrollBar vbar = new VScrollBar();
        private readonly HScrollBar hbar = new HScrollBar();
        private int topRow, leftCol;
        private int initDepth;
        private BorderStyle borderStyle = BorderStyle.Fixed3D;

        // editing
        private TextBox textEditor;
        private ComboBox comboEditor;
        private Control editor;
        private int editRow = -1, editCol = -1;
        private string editOriginal, lastAccepted;
        private bool committing;

        // mouse selection
        private Point anchor = new Point(-1, -1);
        private bool dragging;

        public FpSpread()
        {
            sheets = new SheetViewCollection(this);
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = SystemColors.Control;
            vbar.Visible = hbar.Visible = false;
            vbar.Scroll += (s, e) => { topRow = vbar.Value; EndEdit(true); Invalidate(); };
            hbar.Scroll += (s, e) => { leftCol = hbar.Value; EndEdit(true); Invalidate(); };
            Controls.Add(vbar);
            Controls.Add(hbar);
            TabStop = true;
        }

        // ---- settings the designers write ----
        public string About { get; set; }
        public bool EditModeReplace { get; set; }
        public TipAppearance TextTipAppearance { get; set; } = new TipAppearance();
        public TextTipPolicy TextTipPolicy { get; set; } = TextTipPolicy.Off;
        public ScrollBarPolicy HorizontalScrollBarPolicy { get; set; } = ScrollBarPolicy.AsNeeded;
        public ScrollBarPolicy VerticalScrollBarPolicy { get; set; } = ScrollBarPolicy.AsNeeded;
        public VisualStyles VisualStyles { get; set; } = VisualStyles.Auto;
        public ClipboardOptions ClipboardOptions { get; set; } = ClipboardOptions.AllHeaders;
        public double TabStripRatio { get; set; } = 0.5;
        public bool AllowDragDrop { get; set; }
        public int HorizontalScrollBarHeight { get; set; } = SystemInformation.HorizontalScrollBarHeight;
        public bool MoveActiveOnFocus { get; set; } = true;
        public bool RetainSelectionBlock { get; set; } = true;
        public SplitBoxPolicy RowSplitBoxPolicy { get; set; } = SplitBoxPolicy.AsNeeded;
        public SelectionBlockOptions SelectionBlockOptions { get; set; } = SelectionBlockOptions.Cells | SelectionBlockOptions.Rows | SelectionBlockOptions.Columns | SelectionBlockOptions.Sheet;

        public BorderStyle BorderStyle
        {
            get => borderStyle;
            set { borderStyle = value; PerformLayout(); Invalidate(); }
        }

        // ---- sheets ----
        public SheetViewCollection Sheets => sheets;

        public SheetView ActiveSheet
        {
            get => activeSheetIndex >= 0 && activeSheetIndex < sheets.Count ? sheets[activeSheetIndex] : null;
            set
            {
                if (value == null) return;
                int i = sheets.IndexOf(value);
                if (i < 0) { sheets.Add(value); i = sheets.Count - 1; }
                ActiveSheetIndex = i;
            }
        }

        public int ActiveSheetIndex
        {
            get => activeSheetIndex;
            set
            {
                if (value == activeSheetIndex || value < 0 || value >= sheets.Count) return;
                ActiveSheetChanging?.Invoke(this, new ActiveSheetChangingEventArgs(activeSheetIndex, value));
                EndEdit(true);
                activeSheetIndex = value;
                topRow = leftCol = 0;
                LayoutScrollBars();
                Invalidate();
            }
        }

        // ---- events ----
        public event CellClickEventHandler CellClick;
        public event CellClickEventHandler CellDoubleClick;
        public event EditorNotifyEventHandler EditChange;
        public event EnterCellEventHandler EnterCell;
        public event ChangeEventHandler Change;
        public event AdvanceEventHandler Advance;
        public event EditorNotifyEventHandler ButtonClicked;
        public event EditorNotifyEventHandler ComboCloseUp;
        public event ActiveSheetChangingEventHandler ActiveSheetChanging;

        // ---- ISupportInitialize ----
        public void BeginInit() { initDepth++; }
        public void EndInit() { if (initDepth > 0) initDepth--; LayoutScrollBars(); Invalidate(); }
        internal bool Initializing => initDepth > 0;

        // ---- viewport (one viewport per sheet here) ----
        public void SetActiveViewport(int sheetIndex, int rowViewportIndex, int columnViewportIndex) { }

        /// <summary>
        /// Sets nothing in this stub, unlike the real control, which makes the given row and column
        /// viewport the active one; here each sheet has a single viewport.
        /// </summary>
        public void SetViewportLeftColumn(int sheetIndex, int columnViewportIndex, int column)
        {
            if (sheetIndex != activeSheetIndex) return;
            leftCol = Math.Max(0, column);
            LayoutScrollBars();
            Invalidate();
        }

        public void SetViewportTopRow(int sheetIndex, int rowViewportIndex, int row)
        {
            if (sheetIndex != activeSheetIndex) return;
            topRow = Math.Max(0, row);
            LayoutScrollBars();
            Invalidate();
        }

        // ---- notifications from the sheets ----
        internal void SheetsChanged()
        {
            if (activeSheetIndex >= sheets.Count) activeSheetIndex = 0;
            LayoutScrollBars();
            Invalidate();
        }

        internal void SheetChanged(SheetView sheet)
        {
            if (sheet != ActiveSheet || initDepth > 0 || !IsHandleCreated) return;
            if (editor != null && editor.Visible && !committing && (editRow >= sheet.RowCount || editCol >= sheet.ColumnCount)) EndEdit(false);
            layoutDirty = true;
            Invalidate();
        }

        private bool layoutDirty;

        internal void OnActiveCellMoved(SheetView sheet)
        {
            if (sheet != ActiveSheet) return;
            if (editor != null && editor.Visible && !committing) EndEdit(false);
            EnsureVisible(sheet.ActiveRowIndex, sheet.ActiveColumnIndex);
            Invalidate();
        }
    }
}
