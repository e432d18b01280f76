Partial Class frmNotesBorrowing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotesBorrowing))
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType3 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDiscloserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprBorrowing = New FarPoint.Win.Spread.FpSpread()
        Me.sprBorrowing_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.grpDetailsofBorrowings = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataDetailsOfBorrowings = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfBorrowings = New System.Windows.Forms.Button()
        Me.btnBorrowingSummary = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCloseDetailsOfBorrowings = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfBorrowings = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.sprDetailsOfBorrowings = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDetailsOfBorrowings_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpBorrowingSummary = New System.Windows.Forms.GroupBox()
        Me.btnCloseSummary = New System.Windows.Forms.Button()
        Me.btnSaveSummary = New System.Windows.Forms.Button()
        Me.sprBorrowingSummary = New FarPoint.Win.Spread.FpSpread()
        Me.sprBorrowingSummary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnDeleteSummary = New System.Windows.Forms.Button()
        Me.grpDetailsofBondsOrDebentures = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnValidateDataBondsOrDebentures = New System.Windows.Forms.Button()
        Me.btnDeleteBondsOrDebentures = New System.Windows.Forms.Button()
        Me.sprDetailsofBondsOrDebentures = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetailsofBondsOrDebentures_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnPreviewPrintBondsOrDebentures = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCloseBondsOrDebentures = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveBondsOrDebentures = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.grpText.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprBorrowing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBorrowing_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpDetailsofBorrowings.SuspendLayout()
        CType(Me.sprDetailsOfBorrowings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprDetailsOfBorrowings_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBorrowingSummary.SuspendLayout()
        CType(Me.sprBorrowingSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBorrowingSummary_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsofBondsOrDebentures.SuspendLayout()
        CType(Me.sprDetailsofBondsOrDebentures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDetailsofBondsOrDebentures_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(1071, 324)
        Me.grpText.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpText.Name = "grpText"
        Me.grpText.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpText.Size = New System.Drawing.Size(273, 240)
        Me.grpText.TabIndex = 121
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        Me.grpText.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(73, 204)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(124, 28)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Assign &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(11, 20)
        Me.txtNotetext.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(248, 178)
        Me.txtNotetext.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(101, 6)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 28)
        Me.btnDelete.TabIndex = 120
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(560, 53)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(177, 17)
        Me.lblFillFrom.TabIndex = 119
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrint.Location = New System.Drawing.Point(188, 6)
        Me.btnPreviewPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(120, 28)
        Me.btnPreviewPrint.TabIndex = 117
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(539, 7)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(250, 20)
        Me.lblHeading.TabIndex = 112
        Me.lblHeading.Text = "[200300] Notes - Borrowings"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(11, 23)
        Me.txtDefination.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(248, 85)
        Me.txtDefination.TabIndex = 1
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDiscloserToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(267, 52)
        '
        'ViewDiscloserToolStripMenuItem
        '
        Me.ViewDiscloserToolStripMenuItem.Name = "ViewDiscloserToolStripMenuItem"
        Me.ViewDiscloserToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.ViewDiscloserToolStripMenuItem.Text = "View Discloser"
        '
        'sprBorrowing
        '
        Me.sprBorrowing.About = "3.0.2004.2005"
        Me.sprBorrowing.AccessibleDescription = "sprBorrowing, Sheet1, Row 0, Column 0, "
        Me.sprBorrowing.BackColor = System.Drawing.SystemColors.Control
        Me.sprBorrowing.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprBorrowing.EditModeReplace = True
        Me.sprBorrowing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprBorrowing.Location = New System.Drawing.Point(15, 87)
        Me.sprBorrowing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprBorrowing.Name = "sprBorrowing"
        Me.sprBorrowing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBorrowing.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBorrowing_Sheet1})
        Me.sprBorrowing.Size = New System.Drawing.Size(1047, 373)
        Me.sprBorrowing.TabIndex = 114
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBorrowing.TextTipAppearance = TipAppearance1
        Me.sprBorrowing.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprBorrowing_Sheet1
        '
        Me.sprBorrowing_Sheet1.Reset()
        Me.sprBorrowing_Sheet1.SheetName = "Sheet1"
        Me.sprBorrowing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBorrowing_Sheet1.ColumnCount = 3
        Me.sprBorrowing_Sheet1.RowCount = 10
        Me.sprBorrowing_Sheet1.RowHeader.ColumnCount = 0
        Me.sprBorrowing_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnBorrowingsExplanatoryTextBlock"
        Me.sprBorrowing_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        Me.sprBorrowing_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprBorrowing_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        Me.sprBorrowing_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprBorrowing_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(1, 0).Value = "     BorrowingsNotesAbstract"
        Me.sprBorrowing_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType1.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(1, 1).CellType = NumberCellType1
        Me.sprBorrowing_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(1, 1).TabStop = False
        Me.sprBorrowing_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType2.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(1, 2).CellType = NumberCellType2
        Me.sprBorrowing_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(1, 2).TabStop = False
        Me.sprBorrowing_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(2, 0).Value = "          DetailsOfBorrowingsAbstract"
        Me.sprBorrowing_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType3.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(2, 1).CellType = NumberCellType3
        Me.sprBorrowing_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(2, 1).TabStop = False
        Me.sprBorrowing_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType4.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(2, 2).CellType = NumberCellType4
        Me.sprBorrowing_Sheet1.Cells.Get(2, 2).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(2, 2).TabStop = False
        Me.sprBorrowing_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(3, 0).Value = "               ClassificationOfBorrowingsTable"
        Me.sprBorrowing_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "Details"
        Me.sprBorrowing_Sheet1.Cells.Get(3, 1).CellType = ButtonCellType1
        Me.sprBorrowing_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(3, 1).Locked = False
        Me.sprBorrowing_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "Details"
        Me.sprBorrowing_Sheet1.Cells.Get(3, 2).CellType = ButtonCellType2
        Me.sprBorrowing_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(3, 2).Locked = False
        Me.sprBorrowing_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(4, 0).Value = "                    ClassificationBasedOnTimePeriodAxis"
        Me.sprBorrowing_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType5.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(4, 1).CellType = NumberCellType5
        Me.sprBorrowing_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType6.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(4, 2).CellType = NumberCellType6
        Me.sprBorrowing_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(5, 0).Value = "     DetailsOfBondsOrDebenturesAbstract"
        Me.sprBorrowing_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType7.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(5, 1).CellType = NumberCellType7
        Me.sprBorrowing_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType8.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(5, 2).CellType = NumberCellType8
        Me.sprBorrowing_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(6, 0).Value = "           DetailsOfBondsOrDebenturesTable"
        Me.sprBorrowing_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.ShadowSize = 2
        ButtonCellType3.Text = "Details"
        Me.sprBorrowing_Sheet1.Cells.Get(6, 1).CellType = ButtonCellType3
        Me.sprBorrowing_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(6, 1).Locked = False
        Me.sprBorrowing_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.ShadowSize = 2
        ButtonCellType4.Text = "Details"
        Me.sprBorrowing_Sheet1.Cells.Get(6, 2).CellType = ButtonCellType4
        Me.sprBorrowing_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(6, 2).Locked = False
        Me.sprBorrowing_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Cells.Get(7, 0).Value = "                DetailsOfBondsOrDebenturesAxis"
        Me.sprBorrowing_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType9.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(7, 1).CellType = NumberCellType9
        Me.sprBorrowing_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType10.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(7, 2).CellType = NumberCellType10
        Me.sprBorrowing_Sheet1.Cells.Get(7, 2).Locked = True
        Me.sprBorrowing_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(8, 0).Value = "     ShareLongTermBorrowingsJointVentures"
        Me.sprBorrowing_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(8, 1).CellType = NumberCellType11
        Me.sprBorrowing_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType12.DecimalPlaces = 2
        NumberCellType12.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(8, 2).CellType = NumberCellType12
        Me.sprBorrowing_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(9, 0).Border = LineBorder1
        Me.sprBorrowing_Sheet1.Cells.Get(9, 0).Value = "     ShareShortTermBorrowingsJointVentures"
        Me.sprBorrowing_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(9, 1).Border = LineBorder2
        NumberCellType13.DecimalPlaces = 2
        NumberCellType13.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(9, 1).CellType = NumberCellType13
        Me.sprBorrowing_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.Cells.Get(9, 2).Border = LineBorder3
        NumberCellType14.DecimalPlaces = 2
        NumberCellType14.MaximumValue = 999999999999.99R
        Me.sprBorrowing_Sheet1.Cells.Get(9, 2).CellType = NumberCellType14
        Me.sprBorrowing_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowing_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprBorrowing_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprBorrowing_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprBorrowing_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprBorrowing_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBorrowing_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprBorrowing_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBorrowing_Sheet1.Columns.Get(0).Border = LineBorder4
        Me.sprBorrowing_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowing_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprBorrowing_Sheet1.Columns.Get(0).Locked = False
        Me.sprBorrowing_Sheet1.Columns.Get(0).TabStop = False
        Me.sprBorrowing_Sheet1.Columns.Get(0).Width = 526.0!
        Me.sprBorrowing_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.sprBorrowing_Sheet1.Columns.Get(1).Border = LineBorder5
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprBorrowing_Sheet1.Columns.Get(1).CellType = NumberCellType15
        Me.sprBorrowing_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprBorrowing_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprBorrowing_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        Me.sprBorrowing_Sheet1.Columns.Get(2).Border = LineBorder6
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        Me.sprBorrowing_Sheet1.Columns.Get(2).CellType = NumberCellType16
        Me.sprBorrowing_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprBorrowing_Sheet1.Columns.Get(2).Width = 130.0!
        CType(Me.sprBorrowing_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.sprBorrowing_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBorrowing_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprBorrowing_Sheet1.RowHeader.Visible = False
        Me.sprBorrowing_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprBorrowing_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprBorrowing_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBorrowing_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBorrowing_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(15, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 28)
        Me.btnSave.TabIndex = 113
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(1071, 203)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(277, 119)
        Me.GroupBox4.TabIndex = 116
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference As Per Taxonomy"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(11, 21)
        Me.txtRule.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(248, 98)
        Me.txtRule.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(1071, 71)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(273, 127)
        Me.GroupBox3.TabIndex = 115
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'lblstatus
        '
        Me.lblstatus.AutoSize = True
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(616, 36)
        Me.lblstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(54, 17)
        Me.lblstatus.TabIndex = 122
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'grpDetailsofBorrowings
        '
        Me.grpDetailsofBorrowings.Controls.Add(Me.btnValidateDataDetailsOfBorrowings)
        Me.grpDetailsofBorrowings.Controls.Add(Me.btnDeleteDetailsOfBorrowings)
        Me.grpDetailsofBorrowings.Controls.Add(Me.btnBorrowingSummary)
        Me.grpDetailsofBorrowings.Controls.Add(Me.Label4)
        Me.grpDetailsofBorrowings.Controls.Add(Me.btnCloseDetailsOfBorrowings)
        Me.grpDetailsofBorrowings.Controls.Add(Me.btnPreviewDetailsOfBorrowings)
        Me.grpDetailsofBorrowings.Controls.Add(Me.lblFY)
        Me.grpDetailsofBorrowings.Controls.Add(Me.Label1)
        Me.grpDetailsofBorrowings.Controls.Add(Me.btnSubmit)
        Me.grpDetailsofBorrowings.Controls.Add(Me.sprDetailsOfBorrowings)
        Me.grpDetailsofBorrowings.Controls.Add(Me.grpBorrowingSummary)
        Me.grpDetailsofBorrowings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsofBorrowings.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsofBorrowings.Location = New System.Drawing.Point(15, 252)
        Me.grpDetailsofBorrowings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetailsofBorrowings.Name = "grpDetailsofBorrowings"
        Me.grpDetailsofBorrowings.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetailsofBorrowings.Size = New System.Drawing.Size(952, 406)
        Me.grpDetailsofBorrowings.TabIndex = 138
        Me.grpDetailsofBorrowings.TabStop = False
        Me.grpDetailsofBorrowings.Text = "Details of borrowings "
        Me.grpDetailsofBorrowings.Visible = False
        '
        'btnValidateDataDetailsOfBorrowings
        '
        Me.btnValidateDataDetailsOfBorrowings.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataDetailsOfBorrowings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDetailsOfBorrowings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataDetailsOfBorrowings.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataDetailsOfBorrowings.Location = New System.Drawing.Point(713, 26)
        Me.btnValidateDataDetailsOfBorrowings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidateDataDetailsOfBorrowings.Name = "btnValidateDataDetailsOfBorrowings"
        Me.btnValidateDataDetailsOfBorrowings.Size = New System.Drawing.Size(133, 31)
        Me.btnValidateDataDetailsOfBorrowings.TabIndex = 147
        Me.btnValidateDataDetailsOfBorrowings.Text = "&Validate Data"
        Me.btnValidateDataDetailsOfBorrowings.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfBorrowings
        '
        Me.btnDeleteDetailsOfBorrowings.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfBorrowings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfBorrowings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfBorrowings.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteDetailsOfBorrowings.Location = New System.Drawing.Point(607, 26)
        Me.btnDeleteDetailsOfBorrowings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteDetailsOfBorrowings.Name = "btnDeleteDetailsOfBorrowings"
        Me.btnDeleteDetailsOfBorrowings.Size = New System.Drawing.Size(100, 31)
        Me.btnDeleteDetailsOfBorrowings.TabIndex = 146
        Me.btnDeleteDetailsOfBorrowings.Text = "&Delete"
        Me.btnDeleteDetailsOfBorrowings.UseVisualStyleBackColor = False
        '
        'btnBorrowingSummary
        '
        Me.btnBorrowingSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrowingSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnBorrowingSummary.ForeColor = System.Drawing.Color.Black
        Me.btnBorrowingSummary.Location = New System.Drawing.Point(960, 26)
        Me.btnBorrowingSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBorrowingSummary.Name = "btnBorrowingSummary"
        Me.btnBorrowingSummary.Size = New System.Drawing.Size(257, 31)
        Me.btnBorrowingSummary.TabIndex = 141
        Me.btnBorrowingSummary.Text = "Show &Borrowing Summary"
        Me.btnBorrowingSummary.UseVisualStyleBackColor = True
        Me.btnBorrowingSummary.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(4, 366)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(352, 36)
        Me.Label4.TabIndex = 139
        Me.Label4.Text = " Note : The fields with  * are Mandatory Fields" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnCloseDetailsOfBorrowings
        '
        Me.btnCloseDetailsOfBorrowings.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsOfBorrowings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfBorrowings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsOfBorrowings.ForeColor = System.Drawing.Color.Black
        Me.btnCloseDetailsOfBorrowings.Location = New System.Drawing.Point(853, 26)
        Me.btnCloseDetailsOfBorrowings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCloseDetailsOfBorrowings.Name = "btnCloseDetailsOfBorrowings"
        Me.btnCloseDetailsOfBorrowings.Size = New System.Drawing.Size(100, 31)
        Me.btnCloseDetailsOfBorrowings.TabIndex = 2
        Me.btnCloseDetailsOfBorrowings.Text = "&Close"
        Me.btnCloseDetailsOfBorrowings.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsOfBorrowings
        '
        Me.btnPreviewDetailsOfBorrowings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfBorrowings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfBorrowings.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewDetailsOfBorrowings.Location = New System.Drawing.Point(467, 26)
        Me.btnPreviewDetailsOfBorrowings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPreviewDetailsOfBorrowings.Name = "btnPreviewDetailsOfBorrowings"
        Me.btnPreviewDetailsOfBorrowings.Size = New System.Drawing.Size(133, 31)
        Me.btnPreviewDetailsOfBorrowings.TabIndex = 62
        Me.btnPreviewDetailsOfBorrowings.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfBorrowings.UseVisualStyleBackColor = True
        '
        'lblFY
        '
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(157, 26)
        Me.lblFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(131, 26)
        Me.lblFY.TabIndex = 4
        Me.lblFY.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Financial Year :"
        Me.Label1.Visible = False
        '
        'btnSubmit
        '
        Me.btnSubmit.BackColor = System.Drawing.Color.Transparent
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.ForeColor = System.Drawing.Color.Black
        Me.btnSubmit.Location = New System.Drawing.Point(360, 26)
        Me.btnSubmit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(100, 31)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "&Save"
        Me.btnSubmit.UseVisualStyleBackColor = False
        '
        'sprDetailsOfBorrowings
        '
        Me.sprDetailsOfBorrowings.About = "3.0.2004.2005"
        Me.sprDetailsOfBorrowings.AccessibleDescription = "sprDetailsOfBorrowings, Sheet1, Row 0, Column 0, "
        Me.sprDetailsOfBorrowings.BackColor = System.Drawing.SystemColors.Control
        Me.sprDetailsOfBorrowings.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.ColumnHeaders
        Me.sprDetailsOfBorrowings.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDetailsOfBorrowings.EditModeReplace = True
        Me.sprDetailsOfBorrowings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfBorrowings.Location = New System.Drawing.Point(9, 73)
        Me.sprDetailsOfBorrowings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprDetailsOfBorrowings.Name = "sprDetailsOfBorrowings"
        Me.sprDetailsOfBorrowings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsOfBorrowings.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsOfBorrowings_Sheet1})
        Me.sprDetailsOfBorrowings.Size = New System.Drawing.Size(1323, 419)
        Me.sprDetailsOfBorrowings.TabIndex = 138
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsOfBorrowings.TextTipAppearance = TipAppearance2
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(156, 28)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem1.Text = "Delete Row"
        '
        'sprDetailsOfBorrowings_Sheet1
        '
        Me.sprDetailsOfBorrowings_Sheet1.Reset()
        Me.sprDetailsOfBorrowings_Sheet1.SheetName = "Sheet1"
        Me.sprDetailsOfBorrowings_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDetailsOfBorrowings_Sheet1.ColumnCount = 13
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.RowCount = 2
        Me.sprDetailsOfBorrowings_Sheet1.RowCount = 10
        Me.sprDetailsOfBorrowings_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 3).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 4).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 5).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 6).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 7).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 8).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 9).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 10).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 11).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.Cells.Get(0, 12).Tag = ""
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 0).Tag = "ClassificationBasedOnTimePeriodAxis"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Classification based on time period *"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 1).Tag = "ClassificationOfBorrowingsAxis"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Borrowings Member *"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 2).TabStop = True
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 2).Tag = "SubclassificationOfBorrowingsAxis"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "SubclassificationOfBorrowings *"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 3).Tag = "Borrowings"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Borrowings *"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 4).Tag = "NatureOfSecurity"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Nature of security [Abstract]"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 5).Tag = "DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesT" & _
            "houghSuchSecurity"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 6).Tag = "AggregateAmountOfLoansGuaranteedByDirectors"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Details on loans guaranteed [Abstract]"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 7).Tag = "AggregateAmountOfLoansGuaranteedByOthers"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 8).Tag = "ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Particulars of any redeemed" & Global.Microsoft.VisualBasic.ChrW(10) & "bonds/debentures which " & Global.Microsoft.VisualBasic.ChrW(10) & "company has power to " & Global.Microsoft.VisualBasic.ChrW(10) & "reissue"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 9).Tag = "TermsOfRepaymentOfLongTermLoansAndOtherLongTermLoans"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Terms of repayment of term loans and other loans"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 3
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 10).Tag = "BeginningDateOfContinuingDefaultForBorrowings"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Details on defaults on borrowings [Abstract]"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 11).Tag = "OutstandingAmountOfContinuingDefaultPrincipal"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(0, 12).Tag = "OutstandingAmountOfContinuingDefaultInterest"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Nature of security"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Details of personal security given by promoters, other shareholders or other thir" & _
            "d parties,though such security does not result in classification of borrowings as" & _
            " secured"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Aggregate amount of loans guaranteed by directors"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Aggregate amount of loans " & Global.Microsoft.VisualBasic.ChrW(10) & "guaranteed by others" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Beginning date of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default for " & Global.Microsoft.VisualBasic.ChrW(10) & "borrowings"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "principal"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "interest"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprDetailsOfBorrowings_Sheet1.ColumnHeader.Rows.Get(1).Height = 90.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"LongTermMember", "ShortTermMember"}
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(0).Tag = "ClassificationBasedOnTimePeriodAxis"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(0).Width = 145.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"BondsMember", "FullyConvertibleDebenturesBanksMember", "FullyConvertibleDebenturesGovernmentSemiGovernmentMember", _
                "FullyConvertibleDebenturesIntercorporateMember", "FullyConvertibleDebenturesOthersMember", "PartlyConvertibleDebenturesBanksMember", _
                "PartlyConvertibleDebenturesGovernmentSemiGovernmentMember", "PartlyConvertibleDebenturesIntercorporateMember", "PartlyConvertibleDebenturesOthersMember", _
                "NonConvertibleDebenturesBanksMember", "NonConvertibleDebenturesGovernmentSemiGovernmentMember", "NonConvertibleDebenturesIntercorporateMember", _
                "NonConvertibleDebenturesOthersMember", "RupeeTermLoansFromBanksMember", "ForeignCurrencyTermLoansFromBanksMember", _
                "RupeeTermLoansFromOthersMember", "ForeignCurrencyTermLoansFromOthersMember", "OtherExternalCommercialBorrowingsMember", _
                "WorkingCapitalLoansFromBanksMember", "LoansRepayableOnDemandFromBanksMember", "LoansRepayableOnDemandFromOthersMember", _
                "IntercorporateBorrowingsMember", "BorrowingFromGovernmentSemiGovernmentBodiesMember", "BorrowingFromForeignInstitutionalAgenciesMember", _
                "BorrowingFromForeignCompaniesMember", "DeferredPaymentForAcquisitionOfFixedAssetsMember", "DeferredSalesTaxLoanMember", _
                "DeferredPaymentForeignSourcesMember", "DeferredPaymentIndianSourcesMember", "DepositsFromDirectorsMember", _
                "DepositsFromShareholdersMember", "IntercorporateDepositsMember", "PublicDepositsMember", _
                "DepositsFromOthersMember", "CommercialPaperMember", "LoansAndAdvancesFromDirectorsMember", _
                "LoansAndAdvancesFromOthersMember", "LongTermMaturitiesOfFinanceLeaseObligationsMember", "LoansTakenForVehiclesMember", _
                "LoansTakenForOtherFixedAssetsMember"}
        ComboBoxCellType2.ListWidth = 500
        ComboBoxCellType2.MaxDrop = 20
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(1).Tag = "ClassificationOfBorrowingsAxis"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(1).Width = 220.0!
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"SecuredBorrowingsMember", "UnsecuredBorrowingsMember"}
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(2).CellType = ComboBoxCellType3
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(2).Tag = "SubclassificationOfBorrowingsAxis"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(2).Width = 193.0!
        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(3).CellType = NumberCellType17
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(3).Tag = "Borrowings"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(3).Width = 99.0!
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(4).CellType = TextCellType1
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(4).Label = "Nature of security"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(4).Tag = "NatureOfSecurity"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(4).Width = 110.0!
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(5).CellType = TextCellType2
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(5).Label = "Details of personal security given by promoters, other shareholders or other thir" & _
            "d parties,though such security does not result in classification of borrowings as" & _
            " secured"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(5).Tag = "DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesT" & _
            "houghSuchSecurity"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(5).Width = 209.0!
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(6).CellType = NumberCellType18
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(6).Label = "Aggregate amount of loans guaranteed by directors"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(6).Tag = "AggregateAmountOfLoansGuaranteedByDirectors"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(6).Width = 118.0!
        NumberCellType19.DecimalPlaces = 2
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(7).CellType = NumberCellType19
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(7).Label = "Aggregate amount of loans " & Global.Microsoft.VisualBasic.ChrW(10) & "guaranteed by others" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(7).Tag = "AggregateAmountOfLoansGuaranteedByOthers"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(7).Width = 104.0!
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.PeachPuff
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(8).CellType = TextCellType3
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(8).Tag = "ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(8).Width = 134.0!
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.PeachPuff
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(9).CellType = TextCellType4
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(9).Tag = "TermsOfRepaymentOfTermLoansAndOtherLoans"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(9).Width = 140.0!
        DateTimeCellType1.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType1.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateDefault = New Date(2012, 9, 11, 12, 39, 59, 0)
        DateTimeCellType1.TimeDefault = New Date(2012, 9, 11, 12, 39, 59, 0)
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(10).CellType = DateTimeCellType1
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(10).Label = "Beginning date of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default for " & Global.Microsoft.VisualBasic.ChrW(10) & "borrowings"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(10).Tag = "BeginningDateOfContinuingDefaultForBorrowings"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(10).Width = 136.0!
        NumberCellType20.DecimalPlaces = 2
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(11).CellType = NumberCellType20
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(11).Label = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "principal"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(11).Tag = "OutstandingAmountOfContinuingDefaultPrincipal"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(11).Width = 109.0!
        NumberCellType21.DecimalPlaces = 2
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(12).CellType = NumberCellType21
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(12).Label = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "interest"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(12).Tag = "OutstandingAmountOfContinuingDefaultInterest"
        Me.sprDetailsOfBorrowings_Sheet1.Columns.Get(12).Width = 106.0!
        Me.sprDetailsOfBorrowings_Sheet1.FrozenColumnCount = 1
        CType(Me.sprDetailsOfBorrowings_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDetailsOfBorrowings_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfBorrowings_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsOfBorrowings_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfBorrowings_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDetailsOfBorrowings_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfBorrowings_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDetailsOfBorrowings.SetViewportLeftColumn(0, 0, 1)
        Me.sprDetailsOfBorrowings.SetActiveViewport(0, 0, -1)
        '
        'grpBorrowingSummary
        '
        Me.grpBorrowingSummary.Controls.Add(Me.btnCloseSummary)
        Me.grpBorrowingSummary.Controls.Add(Me.btnSaveSummary)
        Me.grpBorrowingSummary.Controls.Add(Me.sprBorrowingSummary)
        Me.grpBorrowingSummary.Controls.Add(Me.btnDeleteSummary)
        Me.grpBorrowingSummary.Location = New System.Drawing.Point(1, 86)
        Me.grpBorrowingSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpBorrowingSummary.Name = "grpBorrowingSummary"
        Me.grpBorrowingSummary.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpBorrowingSummary.Size = New System.Drawing.Size(1352, 476)
        Me.grpBorrowingSummary.TabIndex = 143
        Me.grpBorrowingSummary.TabStop = False
        Me.grpBorrowingSummary.Text = "Details of Borrowing Summary"
        Me.grpBorrowingSummary.Visible = False
        '
        'btnCloseSummary
        '
        Me.btnCloseSummary.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseSummary.ForeColor = System.Drawing.Color.Black
        Me.btnCloseSummary.Location = New System.Drawing.Point(888, 25)
        Me.btnCloseSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCloseSummary.Name = "btnCloseSummary"
        Me.btnCloseSummary.Size = New System.Drawing.Size(100, 31)
        Me.btnCloseSummary.TabIndex = 144
        Me.btnCloseSummary.Text = "Close"
        Me.btnCloseSummary.UseVisualStyleBackColor = False
        '
        'btnSaveSummary
        '
        Me.btnSaveSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSaveSummary.ForeColor = System.Drawing.Color.Black
        Me.btnSaveSummary.Location = New System.Drawing.Point(449, 25)
        Me.btnSaveSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSaveSummary.Name = "btnSaveSummary"
        Me.btnSaveSummary.Size = New System.Drawing.Size(213, 31)
        Me.btnSaveSummary.TabIndex = 143
        Me.btnSaveSummary.Text = "Save Summary"
        Me.btnSaveSummary.UseVisualStyleBackColor = True
        '
        'sprBorrowingSummary
        '
        Me.sprBorrowingSummary.About = "3.0.2004.2005"
        Me.sprBorrowingSummary.AccessibleDescription = "sprBorrowingSummary, Sheet1, Row 0, Column 0, "
        Me.sprBorrowingSummary.BackColor = System.Drawing.SystemColors.Control
        Me.sprBorrowingSummary.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.ColumnHeaders
        Me.sprBorrowingSummary.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprBorrowingSummary.EditModeReplace = True
        Me.sprBorrowingSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBorrowingSummary.Location = New System.Drawing.Point(16, 63)
        Me.sprBorrowingSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprBorrowingSummary.Name = "sprBorrowingSummary"
        Me.sprBorrowingSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBorrowingSummary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBorrowingSummary_Sheet1})
        Me.sprBorrowingSummary.Size = New System.Drawing.Size(1292, 368)
        Me.sprBorrowingSummary.TabIndex = 140
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBorrowingSummary.TextTipAppearance = TipAppearance3
        '
        'sprBorrowingSummary_Sheet1
        '
        Me.sprBorrowingSummary_Sheet1.Reset()
        Me.sprBorrowingSummary_Sheet1.SheetName = "Sheet1"
        Me.sprBorrowingSummary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBorrowingSummary_Sheet1.ColumnCount = 13
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.RowCount = 2
        Me.sprBorrowingSummary_Sheet1.RowCount = 10
        Me.sprBorrowingSummary_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 3).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 4).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 5).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 6).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 7).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 8).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 9).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 10).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 11).Tag = ""
        Me.sprBorrowingSummary_Sheet1.Cells.Get(0, 12).Tag = ""
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 0).Tag = "ClassificationBasedOnTimePeriodAxis"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Classification based on time period *"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 1).Tag = "ClassificationOfBorrowingsAxis"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Borrowings Member *"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 2).TabStop = True
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 2).Tag = "SubclassificationOfBorrowingsAxis"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "SubclassificationOfBorrowings *"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 3).Tag = "Borrowings"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Borrowings *"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 4).Tag = "NatureOfSecurity"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Nature of security [Abstract]"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 5).Tag = "DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesT" & _
            "houghSuchSecurity"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 6).Tag = "AggregateAmountOfLoansGuaranteedByDirectors"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Details on loans guaranteed [Abstract]"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 7).Tag = "AggregateAmountOfLoansGuaranteedByOthers"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 8).Tag = "ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Particulars of any redeemed" & Global.Microsoft.VisualBasic.ChrW(10) & "bonds/debentures which " & Global.Microsoft.VisualBasic.ChrW(10) & "company has power to " & Global.Microsoft.VisualBasic.ChrW(10) & "reissue"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 9).Tag = "TermsOfRepaymentOfLongTermLoansAndOtherLongTermLoans"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Terms of repayment of term loans and other loans"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 3
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 10).Tag = "BeginningDateOfContinuingDefaultForBorrowings"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Details on defaults on borrowings [Abstract]"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 11).Tag = "OutstandingAmountOfContinuingDefaultPrincipal"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(0, 12).Tag = "OutstandingAmountOfContinuingDefaultInterest"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Nature of security"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "Details of personal security given by promoters, other shareholders or other thir" & _
            "d parties,though such security does not result in classification of borrowings as" & _
            " secured"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Aggregate amount of loans guaranteed by directors"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "Aggregate amount of loans " & Global.Microsoft.VisualBasic.ChrW(10) & "guaranteed by others" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Beginning date of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default for " & Global.Microsoft.VisualBasic.ChrW(10) & "borrowings"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "principal"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "interest"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprBorrowingSummary_Sheet1.ColumnHeader.Rows.Get(1).Height = 90.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(220, Byte), Integer))
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"LongTermMember", "ShortTermMember"}
        Me.sprBorrowingSummary_Sheet1.Columns.Get(0).CellType = ComboBoxCellType4
        Me.sprBorrowingSummary_Sheet1.Columns.Get(0).Locked = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(0).Tag = "ClassificationBasedOnTimePeriodAxis"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(0).Width = 145.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(220, Byte), Integer))
        TextCellType5.MaxLength = 0
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).Locked = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).Tag = "ClassificationOfBorrowingsAxis"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(1).Width = 220.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(220, Byte), Integer))
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"SecuredBorrowingsMember", "UnsecuredBorrowingsMember"}
        Me.sprBorrowingSummary_Sheet1.Columns.Get(2).CellType = ComboBoxCellType5
        Me.sprBorrowingSummary_Sheet1.Columns.Get(2).Locked = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(2).Tag = "SubclassificationOfBorrowingsAxis"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(2).Width = 193.0!
        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprBorrowingSummary_Sheet1.Columns.Get(3).CellType = NumberCellType22
        Me.sprBorrowingSummary_Sheet1.Columns.Get(3).Tag = "Borrowings"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(3).Width = 99.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType6.MaxLength = 0
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(4).CellType = TextCellType6
        Me.sprBorrowingSummary_Sheet1.Columns.Get(4).Label = "Nature of security"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(4).Tag = "NatureOfSecurity"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(4).Width = 110.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.PeachPuff
        TextCellType7.MaxLength = 0
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(5).CellType = TextCellType7
        Me.sprBorrowingSummary_Sheet1.Columns.Get(5).Label = "Details of personal security given by promoters, other shareholders or other thir" & _
            "d parties,though such security does not result in classification of borrowings as" & _
            " secured"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(5).Tag = "DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesT" & _
            "houghSuchSecurity"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(5).Width = 209.0!
        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprBorrowingSummary_Sheet1.Columns.Get(6).CellType = NumberCellType23
        Me.sprBorrowingSummary_Sheet1.Columns.Get(6).Label = "Aggregate amount of loans guaranteed by directors"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(6).Tag = "AggregateAmountOfLoansGuaranteedByDirectors"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(6).Width = 118.0!
        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        Me.sprBorrowingSummary_Sheet1.Columns.Get(7).CellType = NumberCellType24
        Me.sprBorrowingSummary_Sheet1.Columns.Get(7).Label = "Aggregate amount of loans " & Global.Microsoft.VisualBasic.ChrW(10) & "guaranteed by others" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprBorrowingSummary_Sheet1.Columns.Get(7).Tag = "AggregateAmountOfLoansGuaranteedByOthers"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(7).Width = 104.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 0
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprBorrowingSummary_Sheet1.Columns.Get(8).Tag = "ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(8).Width = 134.0!
        Me.sprBorrowingSummary_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.PeachPuff
        TextCellType9.MaxLength = 0
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprBorrowingSummary_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprBorrowingSummary_Sheet1.Columns.Get(9).Tag = "TermsOfRepaymentOfTermLoansAndOtherLoans"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(9).Width = 140.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2012, 9, 11, 12, 39, 59, 0)
        DateTimeCellType2.TimeDefault = New Date(2012, 9, 11, 12, 39, 59, 0)
        Me.sprBorrowingSummary_Sheet1.Columns.Get(10).CellType = DateTimeCellType2
        Me.sprBorrowingSummary_Sheet1.Columns.Get(10).Label = "Beginning date of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default for " & Global.Microsoft.VisualBasic.ChrW(10) & "borrowings"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(10).Tag = "BeginningDateOfContinuingDefaultForBorrowings"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(10).Width = 136.0!
        NumberCellType25.DecimalPlaces = 2
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        Me.sprBorrowingSummary_Sheet1.Columns.Get(11).CellType = NumberCellType25
        Me.sprBorrowingSummary_Sheet1.Columns.Get(11).Label = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "principal"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(11).Tag = "OutstandingAmountOfContinuingDefaultPrincipal"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(11).Width = 109.0!
        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        Me.sprBorrowingSummary_Sheet1.Columns.Get(12).CellType = NumberCellType26
        Me.sprBorrowingSummary_Sheet1.Columns.Get(12).Label = "Outstanding amount of " & Global.Microsoft.VisualBasic.ChrW(10) & "continuing default " & Global.Microsoft.VisualBasic.ChrW(10) & "interest"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(12).Tag = "OutstandingAmountOfContinuingDefaultInterest"
        Me.sprBorrowingSummary_Sheet1.Columns.Get(12).Width = 106.0!
        Me.sprBorrowingSummary_Sheet1.FrozenColumnCount = 1
        CType(Me.sprBorrowingSummary_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprBorrowingSummary_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBorrowingSummary_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBorrowingSummary_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBorrowingSummary_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBorrowingSummary_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprBorrowingSummary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprBorrowingSummary.SetViewportLeftColumn(0, 0, 1)
        Me.sprBorrowingSummary.SetActiveViewport(0, 0, -1)
        '
        'btnDeleteSummary
        '
        Me.btnDeleteSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnDeleteSummary.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteSummary.Location = New System.Drawing.Point(667, 25)
        Me.btnDeleteSummary.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteSummary.Name = "btnDeleteSummary"
        Me.btnDeleteSummary.Size = New System.Drawing.Size(213, 31)
        Me.btnDeleteSummary.TabIndex = 142
        Me.btnDeleteSummary.Text = "Delete Summary"
        Me.btnDeleteSummary.UseVisualStyleBackColor = True
        '
        'grpDetailsofBondsOrDebentures
        '
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.Label5)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.btnValidateDataBondsOrDebentures)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.btnDeleteBondsOrDebentures)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.sprDetailsofBondsOrDebentures)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.btnPreviewPrintBondsOrDebentures)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.Label2)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.btnCloseBondsOrDebentures)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.Label3)
        Me.grpDetailsofBondsOrDebentures.Controls.Add(Me.btnSaveBondsOrDebentures)
        Me.grpDetailsofBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsofBondsOrDebentures.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsofBondsOrDebentures.Location = New System.Drawing.Point(831, 628)
        Me.grpDetailsofBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetailsofBondsOrDebentures.Name = "grpDetailsofBondsOrDebentures"
        Me.grpDetailsofBondsOrDebentures.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetailsofBondsOrDebentures.Size = New System.Drawing.Size(144, 128)
        Me.grpDetailsofBondsOrDebentures.TabIndex = 139
        Me.grpDetailsofBondsOrDebentures.TabStop = False
        Me.grpDetailsofBondsOrDebentures.Text = "Details of bonds or debentures "
        Me.grpDetailsofBondsOrDebentures.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 439)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(352, 18)
        Me.Label5.TabIndex = 138
        Me.Label5.Text = " Note : The fields with  * are Mandatory Fields"
        '
        'btnValidateDataBondsOrDebentures
        '
        Me.btnValidateDataBondsOrDebentures.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataBondsOrDebentures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataBondsOrDebentures.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataBondsOrDebentures.Location = New System.Drawing.Point(867, 28)
        Me.btnValidateDataBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidateDataBondsOrDebentures.Name = "btnValidateDataBondsOrDebentures"
        Me.btnValidateDataBondsOrDebentures.Size = New System.Drawing.Size(129, 31)
        Me.btnValidateDataBondsOrDebentures.TabIndex = 148
        Me.btnValidateDataBondsOrDebentures.Text = "&Validate Data"
        Me.btnValidateDataBondsOrDebentures.UseVisualStyleBackColor = False
        '
        'btnDeleteBondsOrDebentures
        '
        Me.btnDeleteBondsOrDebentures.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBondsOrDebentures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBondsOrDebentures.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteBondsOrDebentures.Location = New System.Drawing.Point(653, 28)
        Me.btnDeleteBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteBondsOrDebentures.Name = "btnDeleteBondsOrDebentures"
        Me.btnDeleteBondsOrDebentures.Size = New System.Drawing.Size(100, 31)
        Me.btnDeleteBondsOrDebentures.TabIndex = 147
        Me.btnDeleteBondsOrDebentures.Text = "&Delete"
        Me.btnDeleteBondsOrDebentures.UseVisualStyleBackColor = False
        '
        'sprDetailsofBondsOrDebentures
        '
        Me.sprDetailsofBondsOrDebentures.About = "3.0.2004.2005"
        Me.sprDetailsofBondsOrDebentures.AccessibleDescription = "sprDetailsofBondsOrDebentures, Sheet1, Row 0, Column 0, "
        Me.sprDetailsofBondsOrDebentures.BackColor = System.Drawing.SystemColors.Control
        Me.sprDetailsofBondsOrDebentures.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDetailsofBondsOrDebentures.EditModeReplace = True
        Me.sprDetailsofBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsofBondsOrDebentures.Location = New System.Drawing.Point(15, 74)
        Me.sprDetailsofBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprDetailsofBondsOrDebentures.Name = "sprDetailsofBondsOrDebentures"
        Me.sprDetailsofBondsOrDebentures.RetainSelectionBlock = False
        Me.sprDetailsofBondsOrDebentures.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsofBondsOrDebentures.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsofBondsOrDebentures_Sheet1})
        Me.sprDetailsofBondsOrDebentures.Size = New System.Drawing.Size(1316, 342)
        Me.sprDetailsofBondsOrDebentures.TabIndex = 139
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsofBondsOrDebentures.TextTipAppearance = TipAppearance4
        Me.sprDetailsofBondsOrDebentures.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprDetailsofBondsOrDebentures_Sheet1
        '
        Me.sprDetailsofBondsOrDebentures_Sheet1.Reset()
        Me.sprDetailsofBondsOrDebentures_Sheet1.SheetName = "Sheet1"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnCount = 12
        Me.sprDetailsofBondsOrDebentures_Sheet1.RowCount = 10
        Me.sprDetailsofBondsOrDebentures_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 0).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 1).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 2).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 3).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 4).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 5).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 7).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 8).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 9).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 10).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.Cells.Get(0, 11).Tag = ""
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Whether bonds or debentures *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of bond or debenture*"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Holder of bond or debenture *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Rate of interest *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Particulars of redemption or conversion *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Nominal value per bond or debenture *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Number of bonds or debentures *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of bonds or debentures issued during period "
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Number of allottees to whom bonds or debentures were issued "
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Earliest date of redemption "
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Nominal amount of bonds or debentures held by nominee or trustee of company"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Book value of bonds or debentures held by nominee or trustee of company"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsofBondsOrDebentures_Sheet1.ColumnHeader.Rows.Get(0).Height = 64.0!
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.White
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"Bond", "Debenture"}
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).CellType = ComboBoxCellType6
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).Label = "Whether bonds or debentures *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).Tag = "WhetherBondsOrDebentures"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(0).Width = 90.0!
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"Fully convertible", "Partly convertible", "Non-convertible"}
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(1).CellType = ComboBoxCellType7
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(1).Label = "Nature of bond or debenture*"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(1).Tag = "NatureOfBondOrDebenture"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(1).Width = 120.0!
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"Banks", "Government semi government", "Intercorporate", "Others"}
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(2).CellType = ComboBoxCellType8
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(2).Label = "Holder of bond or debenture *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(2).Tag = "HolderOfBondOrDebenture"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(2).Width = 189.0!
        NumberCellType27.DecimalPlaces = 4
        NumberCellType27.MaximumValue = 9999999.9999R
        NumberCellType27.MinimumValue = -9999999.9999R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(3).CellType = NumberCellType27
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(3).Label = "Rate of interest *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(3).Tag = "RateOfInterest"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(3).Width = 114.0!
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType10.MaxLength = 0
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(4).CellType = TextCellType10
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(4).Label = "Particulars of redemption or conversion *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(4).Tag = "ParticularsOfRedemptionOrConversion"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(4).Width = 123.0!
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(5).CellType = NumberCellType28
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(5).Label = "Nominal value per bond or debenture *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(5).Tag = "NominalValuePerBondOrDebenture"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(5).Width = 125.0!
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(6).CellType = NumberCellType29
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(6).Label = "Number of bonds or debentures *"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(6).Tag = "NumberOfBondsOrDebentures"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(6).Width = 94.0!
        NumberCellType30.DecimalPlaces = 2
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -9999999999999.99R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(7).CellType = NumberCellType30
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(7).Label = "Amount of bonds or debentures issued during period "
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(7).Tag = "AmountOfBondsOrDebenturesIssuedDuringPeriod"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(7).Width = 141.0!
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(8).CellType = NumberCellType31
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(8).Label = "Number of allottees to whom bonds or debentures were issued "
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(8).Tag = "NumberOfAllotteesToWhomBondsOrDebenturesWereIssued"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(8).Width = 139.0!
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.White
        DateTimeCellType3.Calendar = CType(resources.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType3.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType3.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType3.DateDefault = New Date(2012, 9, 7, 15, 59, 12, 0)
        DateTimeCellType3.TimeDefault = New Date(2012, 9, 7, 15, 59, 12, 0)
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(9).CellType = DateTimeCellType3
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(9).Label = "Earliest date of redemption "
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(9).Tag = "EarliestDateOfRedemption"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(9).Width = 109.0!
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(10).CellType = NumberCellType32
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(10).Label = "Nominal amount of bonds or debentures held by nominee or trustee of company"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(10).Tag = "NominalAmountOfBondsOrDebenturesHeldByNomineeOrTrusteeOfCompany"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(10).Width = 151.0!
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(11).CellType = NumberCellType33
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(11).Label = "Book value of bonds or debentures held by nominee or trustee of company"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(11).Tag = "BookValueOfBondsOrDebenturesHeldByNomineeOrTrusteeOfCompany"
        Me.sprDetailsofBondsOrDebentures_Sheet1.Columns.Get(11).Width = 142.0!
        CType(Me.sprDetailsofBondsOrDebentures_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprDetailsofBondsOrDebentures_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsofBondsOrDebentures_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsofBondsOrDebentures_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsofBondsOrDebentures_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDetailsofBondsOrDebentures_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'btnPreviewPrintBondsOrDebentures
        '
        Me.btnPreviewPrintBondsOrDebentures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrintBondsOrDebentures.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrintBondsOrDebentures.Location = New System.Drawing.Point(459, 28)
        Me.btnPreviewPrintBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPreviewPrintBondsOrDebentures.Name = "btnPreviewPrintBondsOrDebentures"
        Me.btnPreviewPrintBondsOrDebentures.Size = New System.Drawing.Size(188, 31)
        Me.btnPreviewPrintBondsOrDebentures.TabIndex = 62
        Me.btnPreviewPrintBondsOrDebentures.Text = "&Preview / Print"
        Me.btnPreviewPrintBondsOrDebentures.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 28)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Visible = False
        '
        'btnCloseBondsOrDebentures
        '
        Me.btnCloseBondsOrDebentures.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseBondsOrDebentures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseBondsOrDebentures.ForeColor = System.Drawing.Color.Black
        Me.btnCloseBondsOrDebentures.Location = New System.Drawing.Point(760, 28)
        Me.btnCloseBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCloseBondsOrDebentures.Name = "btnCloseBondsOrDebentures"
        Me.btnCloseBondsOrDebentures.Size = New System.Drawing.Size(100, 31)
        Me.btnCloseBondsOrDebentures.TabIndex = 2
        Me.btnCloseBondsOrDebentures.Text = "&Close"
        Me.btnCloseBondsOrDebentures.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Financial Year"
        Me.Label3.Visible = False
        '
        'btnSaveBondsOrDebentures
        '
        Me.btnSaveBondsOrDebentures.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBondsOrDebentures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBondsOrDebentures.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveBondsOrDebentures.ForeColor = System.Drawing.Color.Black
        Me.btnSaveBondsOrDebentures.Location = New System.Drawing.Point(352, 28)
        Me.btnSaveBondsOrDebentures.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSaveBondsOrDebentures.Name = "btnSaveBondsOrDebentures"
        Me.btnSaveBondsOrDebentures.Size = New System.Drawing.Size(100, 31)
        Me.btnSaveBondsOrDebentures.TabIndex = 1
        Me.btnSaveBondsOrDebentures.Text = "&Save"
        Me.btnSaveBondsOrDebentures.UseVisualStyleBackColor = False
        '
        'grpFootNote
        '
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.Label13)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(332, 299)
        Me.grpFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Size = New System.Drawing.Size(680, 283)
        Me.grpFootNote.TabIndex = 140
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(91, 247)
        Me.lblColumn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(66, 17)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(13, 247)
        Me.lblRow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(66, 17)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(424, 245)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 31)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(296, 245)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 31)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(168, 245)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(120, 31)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(23, 108)
        Me.txtFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(638, 135)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(159, 71)
        Me.lblFootNoteFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(504, 30)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 71)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 17)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(159, 28)
        Me.lblElementName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(504, 30)
        Me.lblElementName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(19, 28)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(312, 6)
        Me.btnValidateData.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(120, 28)
        Me.btnValidateData.TabIndex = 141
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'frmNotesBorrowing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1355, 828)
        Me.Controls.Add(Me.grpDetailsofBondsOrDebentures)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.grpDetailsofBorrowings)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.sprBorrowing)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.lblstatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmNotesBorrowing"
        Me.Tag = "6"
        Me.Text = "[200300] Notes - Borrowings"
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprBorrowing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBorrowing_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpDetailsofBorrowings.ResumeLayout(False)
        Me.grpDetailsofBorrowings.PerformLayout()
        CType(Me.sprDetailsOfBorrowings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.sprDetailsOfBorrowings_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBorrowingSummary.ResumeLayout(False)
        CType(Me.sprBorrowingSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBorrowingSummary_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsofBondsOrDebentures.ResumeLayout(False)
        Me.grpDetailsofBondsOrDebentures.PerformLayout()
        CType(Me.sprDetailsofBondsOrDebentures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDetailsofBondsOrDebentures_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
