Partial Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTangibleAssets = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.sprNotes = New FarPoint.Win.Spread.FpSpread()
        Me.sprNotes_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpDetailsOfTangibleAssets = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sprTangibleAssets = New FarPoint.Win.Spread.FpSpread()
        Me.sprTangibleAssets_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprTangibleAdditionalInfo = New FarPoint.Win.Spread.FpSpread()
        Me.sprTangibleAdditionalInfo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnDeleteDisclosureOfTangibleAssets = New System.Windows.Forms.Button()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfTangibleAssets.SuspendLayout()
        CType(Me.sprTangibleAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTangibleAssets_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTangibleAdditionalInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTangibleAdditionalInfo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(250, 48)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'lblTangibleAssets
        '
        Me.lblTangibleAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTangibleAssets.Location = New System.Drawing.Point(5, 10)
        Me.lblTangibleAssets.Name = "lblTangibleAssets"
        Me.lblTangibleAssets.Size = New System.Drawing.Size(1024, 17)
        Me.lblTangibleAssets.TabIndex = 1
        Me.lblTangibleAssets.Text = "[201000] Notes - Tangible Assets"
        Me.lblTangibleAssets.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(5, 32)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1024, 17)
        Me.lblstatus.TabIndex = 2
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(5, 52)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1024, 17)
        Me.lblFillFrom.TabIndex = 3
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 5)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 6
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'sprNotes
        '
        Me.sprNotes.About = "3.0.2004.2005"
        Me.sprNotes.AccessibleDescription = "sprNotes, Sheet1, Row 0, Column 0, "
        Me.sprNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprNotes.EditModeReplace = True
        Me.sprNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNotes.Location = New System.Drawing.Point(5, 74)
        Me.sprNotes.Name = "sprNotes"
        Me.sprNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNotes.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotes_Sheet1})
        Me.sprNotes.Size = New System.Drawing.Size(795, 533)
        Me.sprNotes.TabIndex = 7
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNotes.TextTipAppearance = TipAppearance1
        Me.sprNotes.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNotes.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprNotes_Sheet1
        '
        Me.sprNotes_Sheet1.Reset()
        Me.sprNotes_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNotes_Sheet1.ColumnCount = 3
        Me.sprNotes_Sheet1.RowCount = 7
        Me.sprNotes_Sheet1.RowHeader.ColumnCount = 0
        Me.sprNotes_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnTangibleAssetsExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprNotes_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprNotes_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Value = "           DisclosureOfTangibleAssetsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Value = "           ClassesOfTangibleAssetsAxis"
        Me.sprNotes_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(2, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(2, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Value = "           DisclosureOfTangibleAssetsTable"
        Me.sprNotes_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.White
        ButtonCellType1.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(3, 1).CellType = ButtonCellType1
        Me.sprNotes_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.White
        ButtonCellType2.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(3, 2).CellType = ButtonCellType2
        Me.sprNotes_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Value = "           DisclosureOfAdditionalInformationTangibleAssetsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Value = "           SubClassesOfTangibleAssetsAxis"
        Me.sprNotes_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(5, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(5, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(6, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Value = "           DisclosureOfAdditionalInformationTangibleAssetsTable"
        Me.sprNotes_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.White
        ButtonCellType3.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(6, 1).CellType = ButtonCellType3
        Me.sprNotes_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        ButtonCellType4.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(6, 2).CellType = ButtonCellType4
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNotes_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprNotes_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprNotes_Sheet1.Columns.Get(0).Locked = True
        Me.sprNotes_Sheet1.Columns.Get(0).Width = 515.0!
        Me.sprNotes_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprNotes_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprNotes_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprNotes_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprNotes_Sheet1.FrozenColumnCount = 1
        Me.sprNotes_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprNotes_Sheet1.Rows.Get(0).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprNotes_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprNotes_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprNotes.SetViewportLeftColumn(0, 0, 1)
        Me.sprNotes.SetActiveViewport(0, 0, -1)
        '
        'grpDetailsOfTangibleAssets
        '
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.Label1)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.lblFY)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.Label3)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.sprTangibleAssets)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.sprTangibleAdditionalInfo)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.btnsubmit)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.btnPreview)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.btnDeleteDisclosureOfTangibleAssets)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.btnValidate)
        Me.grpDetailsOfTangibleAssets.Controls.Add(Me.btnclose)
        Me.grpDetailsOfTangibleAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfTangibleAssets.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfTangibleAssets.Location = New System.Drawing.Point(5, 30)
        Me.grpDetailsOfTangibleAssets.Name = "grpDetailsOfTangibleAssets"
        Me.grpDetailsOfTangibleAssets.Size = New System.Drawing.Size(1000, 560)
        Me.grpDetailsOfTangibleAssets.TabIndex = 8
        Me.grpDetailsOfTangibleAssets.TabStop = False
        Me.grpDetailsOfTangibleAssets.Text = "Disclosure of Details of Tangible Asset"
        Me.grpDetailsOfTangibleAssets.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Financial Year : "
        '
        'lblFY
        '
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(124, 24)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(169, 20)
        Me.lblFY.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(300, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(260, 15)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Note : Fields with * are Mandatory"
        '
        'sprTangibleAdditionalInfo
        '
        Me.sprTangibleAdditionalInfo.About = "3.0.2004.2005"
        Me.sprTangibleAdditionalInfo.AccessibleDescription = "sprTangibleAdditionalInfo, Sheet1, Row 0, Column 0, "
        Me.sprTangibleAdditionalInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTangibleAdditionalInfo.EditModeReplace = True
        Me.sprTangibleAdditionalInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTangibleAdditionalInfo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTangibleAdditionalInfo.Location = New System.Drawing.Point(13, 49)
        Me.sprTangibleAdditionalInfo.Name = "sprTangibleAdditionalInfo"
        Me.sprTangibleAdditionalInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTangibleAdditionalInfo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTangibleAdditionalInfo_Sheet1})
        Me.sprTangibleAdditionalInfo.Size = New System.Drawing.Size(898, 339)
        Me.sprTangibleAdditionalInfo.TabIndex = 12
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTangibleAdditionalInfo.TextTipAppearance = TipAppearance2
        Me.sprTangibleAdditionalInfo.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTangibleAdditionalInfo.Visible = False
        Me.sprTangibleAdditionalInfo.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTangibleAdditionalInfo_Sheet1
        '
        Me.sprTangibleAdditionalInfo_Sheet1.Reset()
        Me.sprTangibleAdditionalInfo_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTangibleAdditionalInfo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTangibleAdditionalInfo_Sheet1.ColumnCount = 19
        Me.sprTangibleAdditionalInfo_Sheet1.ColumnHeader.RowCount = 3
        Me.sprTangibleAdditionalInfo_Sheet1.RowCount = 72
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 0).RowSpan = 3
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 0).Value = "LandMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 1).RowSpan = 3
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 1).Value = "LandMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(0, 2).Value = "AssetsHeldUnderLeaseMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(1, 0).Value = "LandMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(1, 1).Value = "LandMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(1, 2).Value = "AssetsGivenUnderOperatingLeaseMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(2, 0).Value = "LandMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(2, 1).Value = "LandMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(2, 2).Value = "OwnedAssetsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 0).RowSpan = 12
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 0).Value = "BuildingsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 1).RowSpan = 3
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 1).Value = "ResidentialBuildingMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(3, 2).Value = "AssetsHeldUnderLeaseMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(4, 0).Value = "BuildingsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(4, 1).Value = "ResidentialBuildingMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(4, 2).Value = "AssetsGivenUnderOperatingLeaseMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(5, 0).Value = "BuildingsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(5, 1).Value = "ResidentialBuildingMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(5, 2).Value = "OwnedAssetsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 0).Value = "BuildingsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 1).RowSpan = 3
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 1).Value = "OfficeBuildingMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(6, 2).Value = "AssetsHeldUnderLeaseMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(7, 0).Value = "BuildingsMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(7, 1).Value = "OfficeBuildingMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(7, 2).Value = "AssetsGivenUnderOperatingLeaseMember"
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAdditionalInfo_Sheet1.Cells.Get(8, 0).Value = "BuildingsMember"
        '
        'btnsubmit
        '
        Me.btnsubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsubmit.Location = New System.Drawing.Point(208, 520)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 26)
        Me.btnsubmit.TabIndex = 13
        Me.btnsubmit.Text = "&Save"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(286, 520)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(110, 26)
        Me.btnPreview.TabIndex = 14
        Me.btnPreview.Text = "&Preview / Print"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnDeleteDisclosureOfTangibleAssets
        '
        Me.btnDeleteDisclosureOfTangibleAssets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDisclosureOfTangibleAssets.Location = New System.Drawing.Point(399, 520)
        Me.btnDeleteDisclosureOfTangibleAssets.Name = "btnDeleteDisclosureOfTangibleAssets"
        Me.btnDeleteDisclosureOfTangibleAssets.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDisclosureOfTangibleAssets.TabIndex = 15
        Me.btnDeleteDisclosureOfTangibleAssets.Text = "&Delete"
        Me.btnDeleteDisclosureOfTangibleAssets.UseVisualStyleBackColor = True
        '
        'btnValidate
        '
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.Location = New System.Drawing.Point(477, 520)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(100, 26)
        Me.btnValidate.TabIndex = 16
        Me.btnValidate.Text = "&Validate Data"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Location = New System.Drawing.Point(580, 520)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 26)
        Me.btnclose.TabIndex = 17
        Me.btnclose.Text = "&Close"
        Me.btnclose.UseVisualStyleBackColor = True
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
        Me.grpFootNote.Controls.Add(Me.Label2)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(19, 197)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 18
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(68, 201)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(52, 13)
        Me.lblColumn.TabIndex = 19
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 20
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 21
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 23
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(17, 88)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(479, 110)
        Me.txtFootNote.TabIndex = 24
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Element Name"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        Me.Controls.Add(Me.grpFootNote)
    End Sub
End Class
