Partial Class frmNoteLeases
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblLeases = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.sprNotes = New FarPoint.Win.Spread.FpSpread()
        Me.sprNotes_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.grpOfLeasesExplanatory = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblFY = New System.Windows.Forms.Label()
        Me.sprOfLeasesExplanatory = New FarPoint.Win.Spread.FpSpread()
        Me.sprOfLeasesExplanatory_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfTransaction = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfTransaction = New System.Windows.Forms.Button()
        Me.btnValidateDataDetailsOfTransaction = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfTransaction = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.grpOfLeasesExplanatory.SuspendLayout()
        CType(Me.sprOfLeasesExplanatory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprOfLeasesExplanatory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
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
        'lblLeases
        '
        Me.lblLeases.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeases.Location = New System.Drawing.Point(5, 10)
        Me.lblLeases.Name = "lblLeases"
        Me.lblLeases.Size = New System.Drawing.Size(1024, 17)
        Me.lblLeases.TabIndex = 1
        Me.lblLeases.Text = "[201400] Notes - Leases"
        Me.lblLeases.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 5)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 7
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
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
        Me.sprNotes.TabIndex = 8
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
        Me.sprNotes_Sheet1.RowCount = 38
        Me.sprNotes_Sheet1.RowHeader.ColumnCount = 0
        Me.sprNotes_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnLeasesExplanatoryTextBlock"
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
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Value = "     DisclosureOfFinanceLeaseByLesseeAbstract"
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
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Value = "          GeneralDescriptionOfLesseesSignificantLeasingArrangementsFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 32000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(2, 1).CellType = TextCellType1
        Me.sprNotes_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 32000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(2, 2).CellType = TextCellType2
        Me.sprNotes_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Value = "          DisclosureOfMinimumFinanceLeasePaymentsAndPresentValueByLesseeAbstract"
        Me.sprNotes_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Value = "               DisclosureOfMinimumFinanceLeasePaymentsAndPresentValueByLesseeTable"
        Me.sprNotes_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.White
        ButtonCellType1.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(4, 1).CellType = ButtonCellType1
        Me.sprNotes_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.White
        ButtonCellType2.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(4, 2).CellType = ButtonCellType2
        Me.sprNotes_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Value = "               MaturityAxis"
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
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Value = "          ContingentRentsRecognisedAsExpenseFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.White
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(6, 1).CellType = NumberCellType1
        Me.sprNotes_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(6, 2).CellType = NumberCellType2
        Me.sprNotes_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(7, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Value = "          FutureMinimumSubleasePaymentsExpectedToBeReceivedUnderNonCancellableSubleasesFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.White
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(7, 1).CellType = NumberCellType3
        Me.sprNotes_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.White
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(7, 2).CellType = NumberCellType4
        Me.sprNotes_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Value = "          DescriptionOfBasisOnWhichContingentRentPayableIsDeterminedFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType3.MaxLength = 32000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(8, 1).CellType = TextCellType3
        Me.sprNotes_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType4.MaxLength = 32000
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(8, 2).CellType = TextCellType4
        Me.sprNotes_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Value = "          DescriptionOfExistenceAndTermsOfRenewalOrPurchaseOptionsAndEscalationClausesFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType5.MaxLength = 32000
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(9, 1).CellType = TextCellType5
        Me.sprNotes_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType6.MaxLength = 32000
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(9, 2).CellType = TextCellType6
        Me.sprNotes_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(10, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Value = "          DescriptionOfRestrictionsImposedByLeaseArrangementsFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType7.MaxLength = 32000
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(10, 1).CellType = TextCellType7
        Me.sprNotes_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 32000
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(10, 2).CellType = TextCellType8
        Me.sprNotes_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Value = "     DisclosureOfOperatingLeaseByLesseeAbstract"
        Me.sprNotes_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(12, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Value = "          DisclosureOfMinimumOperatingLeasePaymentsByLesseeAbstract"
        Me.sprNotes_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(12, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(12, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(13, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Value = "               DisclosureOfMinimumOperatingLeasePaymentsByLesseeTable"
        Me.sprNotes_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.White
        ButtonCellType3.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(13, 1).CellType = ButtonCellType3
        Me.sprNotes_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.White
        ButtonCellType4.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(13, 2).CellType = ButtonCellType4
        Me.sprNotes_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(14, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Value = "               MaturityAxis"
        Me.sprNotes_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(14, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(14, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(15, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Value = "          FutureMinimumSubleasePaymentsExpectedToBeReceivedUnderNonCancellableSubleasesOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.White
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(15, 1).CellType = NumberCellType5
        Me.sprNotes_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.White
        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(15, 2).CellType = NumberCellType6
        Me.sprNotes_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(16, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Value = "          MinimumLeasePaymentsRecognisedInStatementOfProfitAndLossOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.White
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(16, 1).CellType = NumberCellType7
        Me.sprNotes_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.White
        NumberCellType8.DecimalPlaces = 2
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(16, 2).CellType = NumberCellType8
        Me.sprNotes_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(17, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Value = "          ContingentRentsRecognisedInStatementOfProfitAndLossOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.White
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(17, 1).CellType = NumberCellType9
        Me.sprNotes_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.White
        NumberCellType10.DecimalPlaces = 2
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(17, 2).CellType = NumberCellType10
        Me.sprNotes_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(18, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Value = "          SubleasePaymentsRecognisedInStatementOfProfitAndLossOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.White
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(18, 1).CellType = NumberCellType11
        Me.sprNotes_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.White
        NumberCellType12.DecimalPlaces = 2
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(18, 2).CellType = NumberCellType12
        Me.sprNotes_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(19, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Value = "          LeaseAndSubleasePaymentsRecognisedInStatementOfProfitAndLossOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.White
        NumberCellType13.DecimalPlaces = 2
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(19, 1).CellType = NumberCellType13
        Me.sprNotes_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.White
        NumberCellType14.DecimalPlaces = 2
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(19, 2).CellType = NumberCellType14
        Me.sprNotes_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(20, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(20, 0).Value = "          GeneralDescriptionOfLesseesSignificantLeasingArrangementsOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType9.MaxLength = 32000
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(20, 1).CellType = TextCellType9
        Me.sprNotes_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType10.MaxLength = 32000
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(20, 2).CellType = TextCellType10
        Me.sprNotes_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(21, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(21, 0).Value = "          DescriptionOfBasisOnWhichContingentRentPayableIsDeterminedOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(21, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType11.MaxLength = 32000
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(21, 1).CellType = TextCellType11
        Me.sprNotes_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType12.MaxLength = 32000
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(21, 2).CellType = TextCellType12
        Me.sprNotes_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(22, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(22, 0).Value = "          DescriptionOfExistenceAndTermsOfRenewalOrPurchaseOptionsAndEscalationClausesOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(22, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType13.MaxLength = 32000
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(22, 1).CellType = TextCellType13
        Me.sprNotes_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType14.MaxLength = 32000
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(22, 2).CellType = TextCellType14
        Me.sprNotes_Sheet1.Cells.Get(23, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(23, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(23, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(23, 0).Value = "          DescriptionOfRestrictionsImposedByLeaseArrangementsOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(23, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType15.MaxLength = 32000
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(23, 1).CellType = TextCellType15
        Me.sprNotes_Sheet1.Cells.Get(23, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType16.MaxLength = 32000
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(23, 2).CellType = TextCellType16
        Me.sprNotes_Sheet1.Cells.Get(24, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(24, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(24, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(24, 0).Value = "     DisclosureOfFinanceLeaseByLessorAbstract"
        Me.sprNotes_Sheet1.Cells.Get(24, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(24, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(24, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(24, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(24, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(24, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(25, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(25, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(25, 0).Value = "          GeneralDescriptionOfLessorsSignificantLeasingArrangementsFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(25, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType17.MaxLength = 32000
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(25, 1).CellType = TextCellType17
        Me.sprNotes_Sheet1.Cells.Get(25, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType18.MaxLength = 32000
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(25, 2).CellType = TextCellType18
        Me.sprNotes_Sheet1.Cells.Get(26, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(26, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(26, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(26, 0).Value = "          DisclosureOfGrossInvestmentInLeaseAndPresentValueOfMinimumLeasePaymentsReceivableInFinanceLeaseByLessorAbstract"
        Me.sprNotes_Sheet1.Cells.Get(26, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(26, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(26, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(26, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(26, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(26, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(27, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(27, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(27, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(27, 0).Value = "               DisclosureOfGrossInvestmentInLeaseAndPresentValueOfMinimumLeasePaymentsReceivableInFinanceLeaseByLessorTable"
        Me.sprNotes_Sheet1.Cells.Get(27, 1).BackColor = System.Drawing.Color.White
        ButtonCellType5.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(27, 1).CellType = ButtonCellType5
        Me.sprNotes_Sheet1.Cells.Get(27, 2).BackColor = System.Drawing.Color.White
        ButtonCellType6.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(27, 2).CellType = ButtonCellType6
        Me.sprNotes_Sheet1.Cells.Get(28, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(28, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(28, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(28, 0).Value = "               MaturityAxis"
        Me.sprNotes_Sheet1.Cells.Get(28, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(28, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(28, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(28, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(28, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(28, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(29, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(29, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(29, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(29, 0).Value = "          AccumulatedProvisionForUncollectibleMinimumLeasePaymentsReceivableFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(29, 1).BackColor = System.Drawing.Color.White
        NumberCellType15.DecimalPlaces = 2
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(29, 1).CellType = NumberCellType15
        Me.sprNotes_Sheet1.Cells.Get(29, 2).BackColor = System.Drawing.Color.White
        NumberCellType16.DecimalPlaces = 2
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(29, 2).CellType = NumberCellType16
        Me.sprNotes_Sheet1.Cells.Get(30, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(30, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(30, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(30, 0).Value = "          ContingentRentsRecognisedAsIncomeFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(30, 1).BackColor = System.Drawing.Color.White
        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(30, 1).CellType = NumberCellType17
        Me.sprNotes_Sheet1.Cells.Get(30, 2).BackColor = System.Drawing.Color.White
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(30, 2).CellType = NumberCellType18
        Me.sprNotes_Sheet1.Cells.Get(31, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(31, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(31, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(31, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(31, 0).Value = "          UnguaranteedResidualValuesAccruingToBenefitOfLessorFinanceLease"
        Me.sprNotes_Sheet1.Cells.Get(31, 1).BackColor = System.Drawing.Color.White
        NumberCellType19.DecimalPlaces = 2
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(31, 1).CellType = NumberCellType19
        Me.sprNotes_Sheet1.Cells.Get(31, 2).BackColor = System.Drawing.Color.White
        NumberCellType20.DecimalPlaces = 2
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(31, 2).CellType = NumberCellType20
        Me.sprNotes_Sheet1.Cells.Get(32, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(32, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(32, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(32, 0).Value = "     DisclosureOfOperatingLeaseByLessorAbstract"
        Me.sprNotes_Sheet1.Cells.Get(32, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(32, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(32, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(32, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(32, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(32, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(33, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(33, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(33, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(33, 0).Value = "          GeneralDescriptionOfLessorsSignificantLeasingArrangementsOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(33, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType19.MaxLength = 32000
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(33, 1).CellType = TextCellType19
        Me.sprNotes_Sheet1.Cells.Get(33, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType20.MaxLength = 32000
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(33, 2).CellType = TextCellType20
        Me.sprNotes_Sheet1.Cells.Get(34, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(34, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(34, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(34, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(34, 0).Value = "          DisclosureOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessorAbstract"
        Me.sprNotes_Sheet1.Cells.Get(34, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(34, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(34, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(34, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(34, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(34, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(35, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(35, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(35, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(35, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(35, 0).Value = "               DisclosureOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessorTable"
        Me.sprNotes_Sheet1.Cells.Get(35, 1).BackColor = System.Drawing.Color.White
        ButtonCellType7.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(35, 1).CellType = ButtonCellType7
        Me.sprNotes_Sheet1.Cells.Get(35, 2).BackColor = System.Drawing.Color.White
        ButtonCellType8.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(35, 2).CellType = ButtonCellType8
        Me.sprNotes_Sheet1.Cells.Get(36, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(36, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(36, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(36, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(36, 0).Value = "               MaturityAxis"
        Me.sprNotes_Sheet1.Cells.Get(36, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(36, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(36, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(36, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(36, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(36, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(37, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(37, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(37, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(37, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(37, 0).Value = "          ContingentRentsRecognisedAsIncomeOperatingLease"
        Me.sprNotes_Sheet1.Cells.Get(37, 1).BackColor = System.Drawing.Color.White
        NumberCellType21.DecimalPlaces = 2
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(37, 1).CellType = NumberCellType21
        Me.sprNotes_Sheet1.Cells.Get(37, 2).BackColor = System.Drawing.Color.White
        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.sprNotes_Sheet1.Cells.Get(37, 2).CellType = NumberCellType22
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
        Me.sprNotes_Sheet1.Rows.Get(2).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(8).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(9).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(10).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(12).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(13).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(14).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(15).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(19).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(20).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(21).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(22).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(23).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(24).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(25).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(26).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(27).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(28).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(29).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(30).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(31).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(32).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(33).Height = 40.0!
        Me.sprNotes_Sheet1.Rows.Get(34).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(35).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(36).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(37).Height = 25.0!
        Me.sprNotes_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprNotes_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprNotes.SetViewportLeftColumn(0, 0, 1)
        Me.sprNotes.SetActiveViewport(0, 0, -1)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(807, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 101)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(8, 17)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(187, 71)
        Me.txtRule.TabIndex = 10
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 101)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference as per Taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(8, 17)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(187, 71)
        Me.txtDefination.TabIndex = 12
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(807, 285)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(204, 195)
        Me.grpText.TabIndex = 13
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        Me.grpText.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(59, 167)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(87, 23)
        Me.btnRefresh.TabIndex = 14
        Me.btnRefresh.Text = "Save &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(8, 17)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(187, 145)
        Me.txtNotetext.TabIndex = 15
        '
        'grpOfLeasesExplanatory
        '
        Me.grpOfLeasesExplanatory.Controls.Add(Me.Label4)
        Me.grpOfLeasesExplanatory.Controls.Add(Me.LblFY)
        Me.grpOfLeasesExplanatory.Controls.Add(Me.sprOfLeasesExplanatory)
        Me.grpOfLeasesExplanatory.Controls.Add(Me.btnSaveDetailsOfTransaction)
        Me.grpOfLeasesExplanatory.Controls.Add(Me.btnDeleteDetailsOfTransaction)
        Me.grpOfLeasesExplanatory.Controls.Add(Me.btnValidateDataDetailsOfTransaction)
        Me.grpOfLeasesExplanatory.Controls.Add(Me.btnCloseDetailsOfTransaction)
        Me.grpOfLeasesExplanatory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOfLeasesExplanatory.ForeColor = System.Drawing.Color.Maroon
        Me.grpOfLeasesExplanatory.Location = New System.Drawing.Point(5, 74)
        Me.grpOfLeasesExplanatory.Name = "grpOfLeasesExplanatory"
        Me.grpOfLeasesExplanatory.Size = New System.Drawing.Size(1000, 300)
        Me.grpOfLeasesExplanatory.TabIndex = 16
        Me.grpOfLeasesExplanatory.TabStop = False
        Me.grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Finance Lease Payments And Present Value By Lessee"
        Me.grpOfLeasesExplanatory.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Financial Year : "
        '
        'LblFY
        '
        Me.LblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFY.Location = New System.Drawing.Point(124, 24)
        Me.LblFY.Name = "LblFY"
        Me.LblFY.Size = New System.Drawing.Size(169, 20)
        Me.LblFY.TabIndex = 18
        '
        'sprOfLeasesExplanatory
        '
        Me.sprOfLeasesExplanatory.About = "3.0.2004.2005"
        Me.sprOfLeasesExplanatory.AccessibleDescription = "sprOfLeasesExplanatory, Sheet1, Row 0, Column 0, "
        Me.sprOfLeasesExplanatory.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprOfLeasesExplanatory.EditModeReplace = True
        Me.sprOfLeasesExplanatory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOfLeasesExplanatory.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOfLeasesExplanatory.Location = New System.Drawing.Point(13, 49)
        Me.sprOfLeasesExplanatory.Name = "sprOfLeasesExplanatory"
        Me.sprOfLeasesExplanatory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprOfLeasesExplanatory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOfLeasesExplanatory_Sheet1})
        Me.sprOfLeasesExplanatory.Size = New System.Drawing.Size(970, 200)
        Me.sprOfLeasesExplanatory.TabIndex = 19
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprOfLeasesExplanatory.TextTipAppearance = TipAppearance2
        Me.sprOfLeasesExplanatory.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprOfLeasesExplanatory.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprOfLeasesExplanatory_Sheet1
        '
        Me.sprOfLeasesExplanatory_Sheet1.Reset()
        Me.sprOfLeasesExplanatory_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprOfLeasesExplanatory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprOfLeasesExplanatory_Sheet1.ColumnCount = 9
        Me.sprOfLeasesExplanatory_Sheet1.RowCount = 4
        Me.sprOfLeasesExplanatory_Sheet1.RowHeader.ColumnCount = 0
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 0).Value = "MaturityAxis"
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 3).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 4).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 5).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 6).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 6).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 7).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 7).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 8).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(0, 8).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 0).Value = "     NotLaterThanOneYearMember"
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 1).CellType = NumberCellType23
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 2).CellType = NumberCellType24
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.White
        NumberCellType25.DecimalPlaces = 2
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 3).CellType = NumberCellType25
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.Color.White
        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 4).CellType = NumberCellType26
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        NumberCellType27.DecimalPlaces = 2
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 5).CellType = NumberCellType27
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.White
        NumberCellType28.DecimalPlaces = 2
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 6).CellType = NumberCellType28
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 7).BackColor = System.Drawing.Color.White
        NumberCellType29.DecimalPlaces = 2
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 7).CellType = NumberCellType29
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 8).BackColor = System.Drawing.Color.White
        NumberCellType30.DecimalPlaces = 2
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(1, 8).CellType = NumberCellType30
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 0).Value = "     LaterThanOneYearAndNotLaterThanFiveYearsMember"
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.White
        NumberCellType31.DecimalPlaces = 2
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 1).CellType = NumberCellType31
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.White
        NumberCellType32.DecimalPlaces = 2
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 2).CellType = NumberCellType32
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.White
        NumberCellType33.DecimalPlaces = 2
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 3).CellType = NumberCellType33
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.Color.White
        NumberCellType34.DecimalPlaces = 2
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 4).CellType = NumberCellType34
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.White
        NumberCellType35.DecimalPlaces = 2
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 5).CellType = NumberCellType35
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 6).BackColor = System.Drawing.Color.White
        NumberCellType36.DecimalPlaces = 2
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 6).CellType = NumberCellType36
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 7).BackColor = System.Drawing.Color.White
        NumberCellType37.DecimalPlaces = 2
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 7).CellType = NumberCellType37
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 8).BackColor = System.Drawing.Color.White
        NumberCellType38.DecimalPlaces = 2
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(2, 8).CellType = NumberCellType38
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 0).Value = "     LaterThanFiveYearsMember"
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.White
        NumberCellType39.DecimalPlaces = 2
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 1).CellType = NumberCellType39
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.White
        NumberCellType40.DecimalPlaces = 2
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 2).CellType = NumberCellType40
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.White
        NumberCellType41.DecimalPlaces = 2
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 3).CellType = NumberCellType41
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.White
        NumberCellType42.DecimalPlaces = 2
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 4).CellType = NumberCellType42
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.White
        NumberCellType43.DecimalPlaces = 2
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 5).CellType = NumberCellType43
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.White
        NumberCellType44.DecimalPlaces = 2
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 6).CellType = NumberCellType44
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 7).BackColor = System.Drawing.Color.White
        NumberCellType45.DecimalPlaces = 2
        NumberCellType45.MaximumValue = 99999999999999.0R
        NumberCellType45.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 7).CellType = NumberCellType45
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 8).BackColor = System.Drawing.Color.White
        NumberCellType46.DecimalPlaces = 2
        NumberCellType46.MaximumValue = 99999999999999.0R
        NumberCellType46.MinimumValue = -99999999999999.0R
        Me.sprOfLeasesExplanatory_Sheet1.Cells.Get(3, 8).CellType = NumberCellType46
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Maturity [Axis]"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Minimum finance lease payments payable"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Minimum finance lease payments payable, at present value"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Future finance charge on finance lease"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Minimum operating lease payments payable"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Gross investment in finance lease"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Unearned finance income on finance lease"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Minimum finance lease payments receivable, at present value"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Minimum operating lease payments receivable"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(0).Label = "Maturity [Axis]"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(0).Locked = True
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(0).Width = 260.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(1).Label = "Minimum finance lease payments payable"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(1).Tag = "MinimumFinanceLeasePaymentsPayable"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(1).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(2).Label = "Minimum finance lease payments payable, at present value"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(2).Tag = "MinimumFinanceLeasePaymentsPayableAtPresentValue"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(2).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(3).Label = "Future finance charge on finance lease"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(3).Tag = "FutureFinanceChargeOnFinanceLease"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(3).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(4).Label = "Minimum operating lease payments payable"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(4).Tag = "MinimumOperatingLeasePaymentsPayable"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(4).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(5).Label = "Gross investment in finance lease"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(5).Tag = "GrossInvestmentInFinanceLease"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(5).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(6).Label = "Unearned finance income on finance lease"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(6).Tag = "UnearnedFinanceIncomeOnFinanceLease"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(6).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(7).Label = "Minimum finance lease payments receivable, at present value"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(7).Tag = "MinimumFinanceLeasePaymentsReceivableAtPresentValue"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(7).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(8).Label = "Minimum operating lease payments receivable"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(8).Tag = "MinimumOperatingLeasePaymentsReceivable"
        Me.sprOfLeasesExplanatory_Sheet1.Columns.Get(8).Width = 120.0!
        Me.sprOfLeasesExplanatory_Sheet1.FrozenColumnCount = 1
        Me.sprOfLeasesExplanatory_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprOfLeasesExplanatory_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprOfLeasesExplanatory_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprOfLeasesExplanatory_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprOfLeasesExplanatory_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprOfLeasesExplanatory_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprOfLeasesExplanatory_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprOfLeasesExplanatory_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprOfLeasesExplanatory_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprOfLeasesExplanatory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprOfLeasesExplanatory.SetViewportLeftColumn(0, 0, 1)
        Me.sprOfLeasesExplanatory.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsOfTransaction
        '
        Me.btnSaveDetailsOfTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfTransaction.Location = New System.Drawing.Point(208, 260)
        Me.btnSaveDetailsOfTransaction.Name = "btnSaveDetailsOfTransaction"
        Me.btnSaveDetailsOfTransaction.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsOfTransaction.TabIndex = 20
        Me.btnSaveDetailsOfTransaction.Text = "&Save"
        Me.btnSaveDetailsOfTransaction.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsOfTransaction
        '
        Me.btnDeleteDetailsOfTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfTransaction.Location = New System.Drawing.Point(286, 260)
        Me.btnDeleteDetailsOfTransaction.Name = "btnDeleteDetailsOfTransaction"
        Me.btnDeleteDetailsOfTransaction.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsOfTransaction.TabIndex = 21
        Me.btnDeleteDetailsOfTransaction.Text = "&Delete"
        Me.btnDeleteDetailsOfTransaction.UseVisualStyleBackColor = True
        '
        'btnValidateDataDetailsOfTransaction
        '
        Me.btnValidateDataDetailsOfTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDetailsOfTransaction.Location = New System.Drawing.Point(364, 260)
        Me.btnValidateDataDetailsOfTransaction.Name = "btnValidateDataDetailsOfTransaction"
        Me.btnValidateDataDetailsOfTransaction.Size = New System.Drawing.Size(100, 26)
        Me.btnValidateDataDetailsOfTransaction.TabIndex = 22
        Me.btnValidateDataDetailsOfTransaction.Text = "&Validate Data"
        Me.btnValidateDataDetailsOfTransaction.UseVisualStyleBackColor = True
        '
        'btnCloseDetailsOfTransaction
        '
        Me.btnCloseDetailsOfTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfTransaction.Location = New System.Drawing.Point(467, 260)
        Me.btnCloseDetailsOfTransaction.Name = "btnCloseDetailsOfTransaction"
        Me.btnCloseDetailsOfTransaction.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDetailsOfTransaction.TabIndex = 23
        Me.btnCloseDetailsOfTransaction.Text = "&Close"
        Me.btnCloseDetailsOfTransaction.UseVisualStyleBackColor = True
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
        Me.grpFootNote.Controls.Add(Me.Label7)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(19, 197)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 24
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
        Me.lblColumn.TabIndex = 25
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 26
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 27
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 29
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
        Me.txtFootNote.TabIndex = 30
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 31
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Element Name"
        '
        'frmNoteLeases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.grpOfLeasesExplanatory)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.sprNotes)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblLeases)
        Me.Name = "frmNoteLeases"
        Me.Text = "[201400] Notes - Leases"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.grpOfLeasesExplanatory.ResumeLayout(False)
        Me.grpOfLeasesExplanatory.PerformLayout()
        CType(Me.sprOfLeasesExplanatory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprOfLeasesExplanatory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
