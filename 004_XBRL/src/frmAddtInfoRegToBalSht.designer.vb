Partial Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType7 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType8 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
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
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblAddDetailsBalanceSheet = New System.Windows.Forms.Label()
        Me.sprAdditionalInfoRelBaSheet1 = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAdditionalInfoRelBaSheet1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpMSMED = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataPrintMSMED = New System.Windows.Forms.Button()
        Me.btnDeleteMSMED = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPreviewPrintMSMED = New System.Windows.Forms.Button()
        Me.btnCloseMSMED = New System.Windows.Forms.Button()
        Me.btnSaveMSMED = New System.Windows.Forms.Button()
        Me.lblFY2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sprMSMED = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprMSMED_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.grpAcquisition = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataPrintAcquisition = New System.Windows.Forms.Button()
        Me.btnPreviewPrintAcquisition = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveAcquisition = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.sprAcquisition = New FarPoint.Win.Spread.FpSpread()
        Me.sprAcquisition_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnDeleteAcquisition = New System.Windows.Forms.Button()
        Me.sprShareHolding = New FarPoint.Win.Spread.FpSpread()
        Me.sprShareHolding_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.grpShareHolding = New System.Windows.Forms.GroupBox()
        Me.btnCloseShareHolding = New System.Windows.Forms.Button()
        Me.btnDeleteShareHolding = New System.Windows.Forms.Button()
        Me.btnPreviewShareHolding = New System.Windows.Forms.Button()
        Me.btnSaveShareHolding = New System.Windows.Forms.Button()
        Me.lblFYShareHolder = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.sprAdditionalInfoRelBaSheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAdditionalInfoRelBaSheet1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMSMED.SuspendLayout()
        CType(Me.sprMSMED, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprMSMED_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpFootNote.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.grpAcquisition.SuspendLayout()
        CType(Me.sprAcquisition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAcquisition_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprShareHolding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprShareHolding_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpShareHolding.SuspendLayout()
        Me.SuspendLayout()
        'btnDelete
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 39
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        'lblFillFrom
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(456, 33)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(139, 13)
        Me.lblFillFrom.TabIndex = 40
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        'btnPreviewPrint
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 3)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 38
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        'btnSave
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 22
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        'lblAddDetailsBalanceSheet
        Me.lblAddDetailsBalanceSheet.AutoSize = True
        Me.lblAddDetailsBalanceSheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddDetailsBalanceSheet.Location = New System.Drawing.Point(352, 1)
        Me.lblAddDetailsBalanceSheet.Name = "lblAddDetailsBalanceSheet"
        Me.lblAddDetailsBalanceSheet.Size = New System.Drawing.Size(406, 16)
        Me.lblAddDetailsBalanceSheet.TabIndex = 18
        Me.lblAddDetailsBalanceSheet.Text = "[200700] Notes - Additional Disclosures on Balance Sheet"
        Me.lblAddDetailsBalanceSheet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'sprAdditionalInfoRelBaSheet1
        Me.sprAdditionalInfoRelBaSheet1.About = "3.0.2004.2005"
        Me.sprAdditionalInfoRelBaSheet1.AccessibleDescription = "sprAdditionalInfoRelBaSheet1, Sheet1, Row 0, Column 0, DisclosureOfAdditionalBala" & _
    "nceSheetNotesExplanatoryTextBlock"
        Me.sprAdditionalInfoRelBaSheet1.BackColor = System.Drawing.SystemColors.Control
        Me.sprAdditionalInfoRelBaSheet1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAdditionalInfoRelBaSheet1.EditModeReplace = True
        Me.sprAdditionalInfoRelBaSheet1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAdditionalInfoRelBaSheet1.Location = New System.Drawing.Point(12, 62)
        Me.sprAdditionalInfoRelBaSheet1.Name = "sprAdditionalInfoRelBaSheet1"
        Me.sprAdditionalInfoRelBaSheet1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAdditionalInfoRelBaSheet1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdditionalInfoRelBaSheet1_Sheet1})
        Me.sprAdditionalInfoRelBaSheet1.Size = New System.Drawing.Size(795, 532)
        Me.sprAdditionalInfoRelBaSheet1.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAdditionalInfoRelBaSheet1.TextTipAppearance = TipAppearance1
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 48)
        'InsertFootNoteForElementToolStripMenuItem
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        'ViewDisclosureToolStripMenuItem
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        'sprAdditionalInfoRelBaSheet1_Sheet1
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Reset()
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.ColumnCount = 3
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.RowCount = 131
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfAdditionalBalanceSheetNotesExplanatoryTextBlock"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType7.MaxLength = 0
        RichTextCellType7.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType7
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType8.MaxLength = 0
        RichTextCellType8.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType8
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 0).Value = "     AdditionalBalanceSheetNotesAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType1.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 1).CellType = NumberCellType1
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType2.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 2).CellType = NumberCellType2
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(1, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 0).Value = "          ContingentLiabilitiesAndCommitmentsAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType3.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 1).CellType = NumberCellType3
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType4.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 2).CellType = NumberCellType4
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(2, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 0).Value = "               ClassificationOfContingentLiabilitiesAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType5.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 1).CellType = NumberCellType5
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType6.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 2).CellType = NumberCellType6
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(3, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(4, 0).Value = "                         ClaimsAgainstCompanyNotAcknowledgedAsDebt"
        NumberCellType7.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(4, 1).CellType = NumberCellType7
        NumberCellType8.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(4, 2).CellType = NumberCellType8
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(5, 0).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(5, 0).Value = "                         Guarantees"
        NumberCellType9.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(5, 1).CellType = NumberCellType9
        NumberCellType10.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(5, 2).CellType = NumberCellType10
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(6, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(6, 0).Value = "                         OtherMoneyForWhichCompanyIsContingentlyLiable"
        NumberCellType11.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(6, 1).CellType = NumberCellType11
        NumberCellType12.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(6, 2).CellType = NumberCellType12
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 0).Value = "                   ContingentLiabilities"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType13.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).CellType = NumberCellType13
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 1).Value = 0
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType14.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).CellType = NumberCellType14
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(7, 2).Value = 0
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 0).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 0).Value = "               ClassificationOfCommitmentsAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType15.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 1).CellType = NumberCellType15
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType16.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 2).CellType = NumberCellType16
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(8, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(9, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(9, 0).Value = "                         EstimatedAmountOfContractsRemainingToBeExecutedOnCapita" & _
    "lAccountAndNotProvidedFor"
        NumberCellType17.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(9, 1).CellType = NumberCellType17
        NumberCellType18.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(9, 2).CellType = NumberCellType18
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(10, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(10, 0).Value = "                         UncalledLiabilityOnSharesAndOtherInvestmentsPartlyPaid"
        NumberCellType19.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(10, 1).CellType = NumberCellType19
        NumberCellType20.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(10, 2).CellType = NumberCellType20
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(11, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(11, 0).Value = "                         OtherCommitments"
        NumberCellType21.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(11, 1).CellType = NumberCellType21
        NumberCellType22.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(11, 2).CellType = NumberCellType22
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 0).Value = "                   Commitments"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType23.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).CellType = NumberCellType23
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 1).Value = 0
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType24.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).CellType = NumberCellType24
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(12, 2).Value = 0
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(13, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(13, 0).Value = "                         NatureOfOtherCommitments"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(13, 1).CellType = TextCellType1
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(13, 2).CellType = TextCellType2
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 0).Value = "          ContingentLiabilitiesAndCommitments"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType25.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).CellType = NumberCellType25
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).Formula = "R[-7]C+R[-2]C"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 1).Value = 0
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType26.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).CellType = NumberCellType26
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).Formula = "R[-7]C+R[-2]C"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(14, 2).Value = 0
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 0).Value = "     DetailsRegardingDividendsAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType27.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 1).CellType = NumberCellType27
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType28.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 2).CellType = NumberCellType28
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(15, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(16, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(16, 0).Value = "                    AmountOfDividendsProposedToBeDistributedToEquityShareholde" & _
    "rs"
        NumberCellType29.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(16, 1).CellType = NumberCellType29
        NumberCellType30.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(16, 2).CellType = NumberCellType30
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(17, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(17, 0).Value = "                    AmountOfPerShareDividendProposedToBeDistributedToEquitySha" & _
    "reholders"
        NumberCellType31.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(17, 1).CellType = NumberCellType31
        NumberCellType32.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(17, 2).CellType = NumberCellType32
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(18, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(18, 0).Value = "                    AmountOfDividendsProposedToBeDistributedToPreferenceShareho" & _
    "lders"
        NumberCellType33.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(18, 1).CellType = NumberCellType33
        NumberCellType34.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(18, 2).CellType = NumberCellType34
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(19, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(19, 0).Value = "                    AmountOfPerShareDividendProposedToBeDistributedToPreference" & _
    "Shareholders"
        NumberCellType35.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(19, 1).CellType = NumberCellType35
        NumberCellType36.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(19, 2).CellType = NumberCellType36
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(20, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(20, 0).Value = "                    ArrearsOfFixedCumulativeDividendsOnPreferenceShares"
        NumberCellType37.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(20, 1).CellType = NumberCellType37
        NumberCellType38.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(20, 2).CellType = NumberCellType38
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(21, 0).Value = "                    PercentageOfProposedDividend"
        NumberCellType39.DecimalPlaces = 4
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(21, 1).CellType = NumberCellType39
        NumberCellType40.DecimalPlaces = 4
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(21, 2).CellType = NumberCellType40
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 0).Value = "     DetailsOfOutstandingUnutilisedAmountsReceivedInRespectOfIssueOfSecuritiesForSpe" & _
    "cificPurposeAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType41.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 1).CellType = NumberCellType41
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType42.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 2).CellType = NumberCellType42
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(22, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(23, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(23, 0).Value = "                    DescriptionOfHowOutstandingUnutilisedAmountsReceivedInRespe" & _
    "ctOfIssueOfSecuritiesForSpecificPurposeAreUsed"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(23, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(23, 1).CellType = TextCellType3
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(23, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(23, 2).CellType = TextCellType4
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(24, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(24, 0).Value = "                    OutstandingUnutilisedAmountsReceivedInRespectOfIssueOfSecuri" & _
    "tiesForSpecificPurpose"
        NumberCellType43.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(24, 1).CellType = NumberCellType43
        NumberCellType44.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(24, 2).CellType = NumberCellType44
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(25, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(25, 0).Value = "                    AmountOfUnutilisedAmountsInvested"
        NumberCellType45.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(25, 1).CellType = NumberCellType45
        NumberCellType46.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(25, 2).CellType = NumberCellType46
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 0).Value = "     ExplanationOfOpinionOfBoardIfRealizableValueOfAnyOfAssetsOtherThanFixedAssetsA" & _
    "ndNoncurrentInvestmentsIsLessThanItsCarryingAmount"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType5.MaxLength = 0
        TextCellType5.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 1).CellType = TextCellType5
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType6.MaxLength = 0
        TextCellType6.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(26, 2).CellType = TextCellType6
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 0).Value = "     DetailsOfDisclosuresRequiredUnderMSMEDAct2006Abstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType47.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 1).CellType = NumberCellType47
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType48.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 2).CellType = NumberCellType48
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(27, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 0).Value = "          DetailsOfDisclosuresRequiredUnderMSMEDAct2006Table"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "Details"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 1).CellType = ButtonCellType1
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 1).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "Details"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 2).CellType = ButtonCellType2
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(28, 2).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 0).Value = "               MicroSmallMediumEnterprisesAxis"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType49.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 1).CellType = NumberCellType49
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType50.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 2).CellType = NumberCellType50
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(29, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 0).Value = "     DetailsOfDisclosureRegardingCompaniesLimitedByGuaranteeAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(30, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(31, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(31, 0).Value = "          AmountEachMemberUndertakesToContributeAsPerMemorandumOfAssociation" & _
    "InCaseOfCompaniesLimitedByGuaranteeHavingShareCapital"
        NumberCellType51.DecimalPlaces = 2
        NumberCellType51.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(31, 1).CellType = NumberCellType51
        NumberCellType52.DecimalPlaces = 2
        NumberCellType52.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(31, 2).CellType = NumberCellType52
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(32, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(32, 0).Value = "          AmountEachMemberUndertakesToContributeAsPerMemorandumOfAssociation" & _
    "InCaseOfCompaniesLimitedByGuaranteeNotHavingShareCapital"
        NumberCellType53.DecimalPlaces = 2
        NumberCellType53.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(32, 1).CellType = NumberCellType53
        NumberCellType54.DecimalPlaces = 2
        NumberCellType54.MaximumValue = 999999999999.99R
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(32, 2).CellType = NumberCellType54
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 0).Value = "     DisclosureOfInformationOnDeviationFromAccountingStandardsBalanceSheetAbstract"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 1).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 1).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 2).Locked = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(33, 2).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(34, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(34, 0).Value = "          DisclosureOfInformationOnDeviationFromAccountingStandardsBalanceS" & _
    "heet"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(34, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType7.MaxLength = 0
        TextCellType7.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(34, 1).CellType = TextCellType7
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(34, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 0
        TextCellType8.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(34, 2).CellType = TextCellType8
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(35, 0).TabStop = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(35, 0).Value = "          DisclosureOfReasonsForDeviationFromAccountingStandardsBalanceShe" & _
    "et"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(35, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType9.MaxLength = 0
        TextCellType9.Multiline = True
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(35, 1).CellType = TextCellType9
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells.Get(35, 2).BackColor = System.Drawing.Color.PeachPuff
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
        Call InitializeComponentPart6()
        Call InitializeComponentPart7()
    End Sub
End Class
