Partial Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
       Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, False, True)
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblIntangibleAssets = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.sprIntangibleAssets_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIntangibleAssets = New FarPoint.Win.Spread.FpSpread()
        Me.grpIntangibleAssetDetails = New System.Windows.Forms.GroupBox()
        Me.sprInTangibleAssetsDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprInTangibleAssetsDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnPreviewIntangibleAsset = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btnDeleteDisclosureOfInTangibleAssets = New System.Windows.Forms.Button()
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable = New FarPoint.Win.Spread.FpSpread()
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprAdditionalInformationIntangibleAssets = New FarPoint.Win.Spread.FpSpread()
        Me.sprAdditionalInformationIntangibleAssets_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpFootNote.SuspendLayout()
        Me.grpText.SuspendLayout()
        CType(Me.sprIntangibleAssets_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIntangibleAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIntangibleAssetDetails.SuspendLayout()
        CType(Me.sprInTangibleAssetsDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInTangibleAssetsDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInformationOnMaterialIndividualIntangibleAssetsTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAdditionalInformationIntangibleAssets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAdditionalInformationIntangibleAssets_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 48)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'lblIntangibleAssets
        '
        Me.lblIntangibleAssets.AutoSize = True
        Me.lblIntangibleAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntangibleAssets.Location = New System.Drawing.Point(363, 5)
        Me.lblIntangibleAssets.Name = "lblIntangibleAssets"
        Me.lblIntangibleAssets.Size = New System.Drawing.Size(243, 16)
        Me.lblIntangibleAssets.TabIndex = 21
        Me.lblIntangibleAssets.Text = "[201100] Notes - Intangible Assets"
        Me.lblIntangibleAssets.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(11, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(812, 171)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 97)
        Me.GroupBox4.TabIndex = 40
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element reference as per taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(8, 19)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(187, 70)
        Me.txtDefination.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(812, 64)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 39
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
        Me.txtRule.Size = New System.Drawing.Size(187, 80)
        Me.txtRule.TabIndex = 0
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(141, 4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 56
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'grpFootNote
        '
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Controls.Add(Me.Label2)
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(153, 118)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(566, 245)
        Me.grpFootNote.TabIndex = 74
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Financial Year"
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(68, 201)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(52, 13)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(17, 85)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(479, 110)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 52)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 14)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 1
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(402, 41)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(139, 13)
        Me.lblFillFrom.TabIndex = 76
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(76, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 77
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(813, 276)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 100
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(55, 166)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 23)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Assign &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(8, 16)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(187, 145)
        Me.txtNotetext.TabIndex = 0
        '
        'lblstatus
        '
        Me.lblstatus.AutoSize = True
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(450, 27)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(43, 13)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'sprIntangibleAssets_Sheet1
        '
        Me.sprIntangibleAssets_Sheet1.Reset()
        Me.sprIntangibleAssets_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIntangibleAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIntangibleAssets_Sheet1.ColumnCount = 3
        Me.sprIntangibleAssets_Sheet1.RowCount = 11
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnIntangibleAssetsExplanatoryTextBlock"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 1).Border = LineBorder1
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 1).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 1).Value = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
    "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 2).Border = LineBorder2
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 2).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(0, 2).Value = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
    "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 0).Value = "           DisclosureOfIntangibleAssetsAbstract"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 1).CellType = TextCellType1
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 2).CellType = TextCellType2
        Me.sprIntangibleAssets_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 0).Value = "           DisclosureOfIntangibleAssetsTable"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.PeachPuff
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 1).CellType = ButtonCellType1
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.PeachPuff
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Details"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 2).CellType = ButtonCellType2
        Me.sprIntangibleAssets_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 0).Value = "           ClassesOfIntangibleAssetsAxis"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType1.MaximumValue = 9.9999999999999E+13R
        NumberCellType1.MinimumValue = -9.9999999999999E+11R
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 1).CellType = NumberCellType1
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType2.MaximumValue = 9.9999999999999E+13R
        NumberCellType2.MinimumValue = -9.9999999999999E+11R
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 2).CellType = NumberCellType2
        Me.sprIntangibleAssets_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 0).Value = "           DisclosureOfAdditionalInformationIntangibleAssetsAbstract"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 1).CellType = TextCellType3
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(4, 2).CellType = TextCellType4
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 0).Value = "           DisclosureOfAdditionalInformationIntangibleAssetsTable"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.PeachPuff
        ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Details"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 1).CellType = ButtonCellType3
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.PeachPuff
        ButtonCellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "Details"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 2).CellType = ButtonCellType4
        Me.sprIntangibleAssets_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 0).Value = "           DisclosureOfInformationOnMaterialIndividualIntangibleAssetsAbstract"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType5.MaxLength = 0
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 1).CellType = TextCellType5
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextCellType6.MaxLength = 0
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(6, 2).CellType = TextCellType6
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 0).Value = "           DisclosureOfInformationOnMaterialIndividualIntangibleAssetsTable"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.PeachPuff
        ButtonCellType5.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.Text = "Details"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 1).CellType = ButtonCellType5
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.PeachPuff
        ButtonCellType6.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.Text = "Details"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 2).CellType = ButtonCellType6
        Me.sprIntangibleAssets_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 0).Value = "AggregateAmountOfResearchAndDevelopmentExpenditureRecognisedAsExpense"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 9.9999999999999E+13R
        NumberCellType3.MinimumValue = -9.999999999999E+10R
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 1).CellType = NumberCellType3
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 9.9999999999999E+13R
        NumberCellType4.MinimumValue = -9.999999999999E+10R
        Me.sprIntangibleAssets_Sheet1.Cells.Get(8, 2).CellType = NumberCellType4
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 0).Value = "DescriptionOfFullyAmortisedIntangibleAssetThatIsStillInUse"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType7.MaxLength = 0
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 1).CellType = TextCellType7
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 0
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprIntangibleAssets_Sheet1.Cells.Get(9, 2).CellType = TextCellType8
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 0).Locked = False
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 0).Value = "ShareIntangibleAssetsJointVenturesNet"
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 1).CellType = NumberCellType5
        Me.sprIntangibleAssets_Sheet1.Cells.Get(10, 2).CellType = NumberCellType6
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIntangibleAssets_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprIntangibleAssets_Sheet1.Columns.Get(0).Border = LineBorder3
        Me.sprIntangibleAssets_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprIntangibleAssets_Sheet1.Columns.Get(0).Locked = True
        Me.sprIntangibleAssets_Sheet1.Columns.Get(0).TabStop = False
        Me.sprIntangibleAssets_Sheet1.Columns.Get(0).Width = 530.0!
        Me.sprIntangibleAssets_Sheet1.Columns.Get(1).Border = LineBorder4
        Me.sprIntangibleAssets_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprIntangibleAssets_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprIntangibleAssets_Sheet1.Columns.Get(2).Border = LineBorder5
        Me.sprIntangibleAssets_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprIntangibleAssets_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprIntangibleAssets_Sheet1.FrozenColumnCount = 1
        Me.sprIntangibleAssets_Sheet1.PrintInfo.Footer = ""
        Me.sprIntangibleAssets_Sheet1.PrintInfo.Header = ""
        Me.sprIntangibleAssets_Sheet1.PrintInfo.JobName = ""
        Me.sprIntangibleAssets_Sheet1.PrintInfo.Printer = ""
        Me.sprIntangibleAssets_Sheet1.PrintInfo.ShowShadows = False
        Me.sprIntangibleAssets_Sheet1.PrintInfo.UseMax = False
        Me.sprIntangibleAssets_Sheet1.Protect = False
        CType(Me.sprIntangibleAssets_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprIntangibleAssets_Sheet1.RowHeader.Visible = False
        Me.sprIntangibleAssets_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(3).Visible = False
        Me.sprIntangibleAssets_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprIntangibleAssets_Sheet1.Rows.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprIntangibleAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprIntangibleAssets
        '
        Me.sprIntangibleAssets.About = "3.0.2004.2005"
        Me.sprIntangibleAssets.AccessibleDescription = "sprIntangibleAssets, Sheet1, Row 0, Column 0, "
        Me.sprIntangibleAssets.BackColor = System.Drawing.SystemColors.Control
        Me.sprIntangibleAssets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprIntangibleAssets.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprIntangibleAssets.EditModeReplace = True
        Me.sprIntangibleAssets.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIntangibleAssets.Location = New System.Drawing.Point(10, 64)
        Me.sprIntangibleAssets.Name = "sprIntangibleAssets"
        Me.sprIntangibleAssets.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIntangibleAssets.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIntangibleAssets_Sheet1})
        Me.sprIntangibleAssets.Size = New System.Drawing.Size(792, 278)
        Me.sprIntangibleAssets.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIntangibleAssets.TextTipAppearance = TipAppearance1
        Me.sprIntangibleAssets.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'grpIntangibleAssetDetails
        '
        Me.grpIntangibleAssetDetails.Controls.Add(Me.sprInTangibleAssetsDetails)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.Label3)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.btnValidate)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.btnPreviewIntangibleAsset)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.lblFY)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.btnclose)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.Label1)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.btnsubmit)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.btnDeleteDisclosureOfInTangibleAssets)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.sprInformationOnMaterialIndividualIntangibleAssetsTable)
        Me.grpIntangibleAssetDetails.Controls.Add(Me.sprAdditionalInformationIntangibleAssets)
        Me.grpIntangibleAssetDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpIntangibleAssetDetails.ForeColor = System.Drawing.Color.Maroon
        Me.grpIntangibleAssetDetails.Location = New System.Drawing.Point(30, 442)
        Me.grpIntangibleAssetDetails.Name = "grpIntangibleAssetDetails"
        Me.grpIntangibleAssetDetails.Size = New System.Drawing.Size(108, 75)
        Me.grpIntangibleAssetDetails.TabIndex = 130
        Me.grpIntangibleAssetDetails.TabStop = False
        Me.grpIntangibleAssetDetails.Text = "Disclosure Of InTangible Assets Abstract"
        Me.grpIntangibleAssetDetails.Visible = False
        '
        'sprInTangibleAssetsDetails
        '
        Me.sprInTangibleAssetsDetails.About = "3.0.2004.2005"
        Me.sprInTangibleAssetsDetails.AccessibleDescription = "sprInTangibleAssetsDetails, Sheet1, Row 0, Column 0, GoodwillMember"
        Me.sprInTangibleAssetsDetails.BackColor = System.Drawing.SystemColors.Window
        Me.sprInTangibleAssetsDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInTangibleAssetsDetails.EditModeReplace = True
        Me.sprInTangibleAssetsDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInTangibleAssetsDetails.Location = New System.Drawing.Point(11, 47)
        Me.sprInTangibleAssetsDetails.Name = "sprInTangibleAssetsDetails"
        Me.sprInTangibleAssetsDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInTangibleAssetsDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInTangibleAssetsDetails_Sheet1})
        Me.sprInTangibleAssetsDetails.Size = New System.Drawing.Size(778, 476)
        Me.sprInTangibleAssetsDetails.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInTangibleAssetsDetails.TextTipAppearance = TipAppearance2
        '
        'sprInTangibleAssetsDetails_Sheet1
        '
        Me.sprInTangibleAssetsDetails_Sheet1.Reset()
        Me.sprInTangibleAssetsDetails_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprInTangibleAssetsDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInTangibleAssetsDetails_Sheet1.ColumnCount = 35
        Me.sprInTangibleAssetsDetails_Sheet1.ColumnHeader.RowCount = 3
        Me.sprInTangibleAssetsDetails_Sheet1.RowCount = 45
        Me.sprInTangibleAssetsDetails_Sheet1.RowHeader.ColumnCount = 0
        Me.sprInTangibleAssetsDetails_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 0).RowSpan = 4
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 0).Value = "GoodwillMember"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 1).RowSpan = 2
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 1).Value = "GoodwillOnConsolidationSubsidiariesMember"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 2).Value = "InternallyGeneratedIntangibleAssetsMember"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 3).TabStop = False
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 8).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 8).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 12).Formula = "RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 12).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 16).Formula = "RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 16).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 17).Formula = "RC[-9]+RC[-8]-RC[-5]-RC[-4]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 17).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 18).Formula = "RC[-14]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 18).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 26).Formula = "RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 26).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 30).Formula = "RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 30).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 31).Formula = "RC[-11]+RC[-10]+RC[-9]+RC[-8]-RC[-5]-RC[-4]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 31).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 32).Formula = "RC[-13]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 32).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 33).Formula = "RC[-29]-RC[-14]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 33).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 34).Formula = "RC[-16]-RC[-2]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(0, 34).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 0).Value = "GoodwillMember"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 1).Value = "GoodwillOnConsolidationSubsidiariesMember"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 2).Value = "IntangibleAssetsOtherThanInternallyGeneratedMember"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 3).Locked = True
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 3).TabStop = False
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 8).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 8).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 12).Formula = "RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 12).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 16).Formula = "RC[-2]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 16).Value = 0
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 17).Formula = "RC[-9]+RC[-8]-RC[-5]-RC[-4]+RC[-1]"
        Me.sprInTangibleAssetsDetails_Sheet1.Cells.Get(1, 17).Value = 0
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
