Partial Class frmNotesSubClassificationIncomeExpense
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
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType3 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType4 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, False, False, True)
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, False, True)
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
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType6 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder7 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim RichTextCellType7 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType8 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder8 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.sprNotes = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprNotes_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.grpFootNote.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpText.SuspendLayout()
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(103, 6)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 28)
        Me.btnDelete.TabIndex = 131
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(-1, 52)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1359, 21)
        Me.lblFillFrom.TabIndex = 130
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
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
        Me.grpFootNote.Controls.Add(Me.Label4)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(312, 231)
        Me.grpFootNote.Margin = New System.Windows.Forms.Padding(4)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Padding = New System.Windows.Forms.Padding(4)
        Me.grpFootNote.Size = New System.Drawing.Size(680, 287)
        Me.grpFootNote.TabIndex = 129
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
        Me.btnClear.Location = New System.Drawing.Point(424, 249)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 31)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(296, 249)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 31)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(168, 249)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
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
        Me.txtFootNote.Margin = New System.Windows.Forms.Padding(4)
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 71)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Financial Year"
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
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(189, 6)
        Me.btnPreviewPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(120, 28)
        Me.btnPreviewPrint.TabIndex = 128
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(1076, 86)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(273, 127)
        Me.GroupBox3.TabIndex = 126
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(11, 21)
        Me.txtRule.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(248, 98)
        Me.txtRule.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(16, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 28)
        Me.btnSave.TabIndex = 124
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(1076, 218)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(273, 119)
        Me.GroupBox4.TabIndex = 127
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference as per Taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(11, 23)
        Me.txtDefination.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(248, 85)
        Me.txtDefination.TabIndex = 1
        '
        'lblHeading
        '
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(300, 2)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(951, 21)
        Me.lblHeading.TabIndex = 125
        Me.lblHeading.Text = "[300500] Notes - Subclassification and Notes on Income and Expenses"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(444, 27)
        Me.lblstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(467, 21)
        Me.lblstatus.TabIndex = 133
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(1076, 338)
        Me.grpText.Margin = New System.Windows.Forms.Padding(4)
        Me.grpText.Name = "grpText"
        Me.grpText.Padding = New System.Windows.Forms.Padding(4)
        Me.grpText.Size = New System.Drawing.Size(273, 240)
        Me.grpText.TabIndex = 132
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(75, 204)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4)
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
        Me.txtNotetext.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(248, 178)
        Me.txtNotetext.TabIndex = 0
        '
        'sprNotes
        '
        Me.sprNotes.About = "3.0.2004.2005"
        Me.sprNotes.AccessibleDescription = "sprNotes, Sheet1, Row 0, Column 0, SubclassificationAndNotesOnIncomeAndExpenseEx" &
    "planatoryTextBlock"
        Me.sprNotes.BackColor = System.Drawing.SystemColors.Control
        Me.sprNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprNotes.EditModeReplace = True
        Me.sprNotes.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNotes.Location = New System.Drawing.Point(7, 86)
        Me.sprNotes.Margin = New System.Windows.Forms.Padding(4)
        Me.sprNotes.Name = "sprNotes"
        Me.sprNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNotes.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotes_Sheet1})
        Me.sprNotes.Size = New System.Drawing.Size(1059, 723)
        Me.sprNotes.TabIndex = 123
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNotes.TextTipAppearance = TipAppearance1
        Me.sprNotes.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(267, 52)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'sprNotes_Sheet1
        '
        Me.sprNotes_Sheet1.Reset()
        Me.sprNotes_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNotes_Sheet1.ColumnCount = 3
        Me.sprNotes_Sheet1.RowCount = 284
        Me.sprNotes_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Value = "SubclassificationAndNotesOnIncomeAndExpenseExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprNotes_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprNotes_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Value = "     DisclosureOfRevenueFromSaleOfProductsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Border = LineBorder1
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Border = LineBorder2
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Value = "          DisclosureOfRevenueFromSaleOfProductsExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = True
        RichTextCellType3.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(2, 1).CellType = RichTextCellType3
        Me.sprNotes_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(2, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType4.MaxLength = 0
        RichTextCellType4.Multiline = True
        RichTextCellType4.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(2, 2).CellType = RichTextCellType4
        Me.sprNotes_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(2, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Value = "          RevenueFromSaleOfProductsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Border = LineBorder3
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Border = LineBorder4
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Value = "                    RevenueFromSaleOfProductsGross"
        Me.sprNotes_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(4, 1).CellType = NumberCellType3
        Me.sprNotes_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(4, 2).CellType = NumberCellType4
        Me.sprNotes_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Value = "                    BrokerageDiscountsRebatesOnRevenueFromSaleOfProducts"
        Me.sprNotes_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(5, 1).CellType = NumberCellType5
        Me.sprNotes_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(5, 2).CellType = NumberCellType6
        Me.sprNotes_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Value = "                    ReturnsOnRevenueFromSaleOfProducts"
        Me.sprNotes_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(6, 1).CellType = NumberCellType7
        Me.sprNotes_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType8.DecimalPlaces = 2
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(6, 2).CellType = NumberCellType8
        Me.sprNotes_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Value = "                    OtherAllowancesDeductionsOnRevenueFromSaleOfProducts"
        Me.sprNotes_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(7, 1).CellType = NumberCellType9
        Me.sprNotes_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NumberCellType10.DecimalPlaces = 2
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(7, 2).CellType = NumberCellType10
        Me.sprNotes_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Value = "               RevenueFromSaleOfProducts"
        Me.sprNotes_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(8, 1).CellType = NumberCellType11
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Formula = "R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Value = 0.0R
        Me.sprNotes_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType12.DecimalPlaces = 2
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(8, 2).CellType = NumberCellType12
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Formula = "R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Value = 0.0R
        Me.sprNotes_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Value = "     DisclosureOfRevenueFromSaleOfServicesAbstract"
        Me.sprNotes_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType13.MaximumValue = 9999999999999.99R
        NumberCellType13.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(9, 1).CellType = NumberCellType13
        Me.sprNotes_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 2).Border = LineBorder5
        NumberCellType14.MaximumValue = 9999999999999.99R
        NumberCellType14.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(9, 2).CellType = NumberCellType14
        Me.sprNotes_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Value = "          DisclosureOfRevenueFromSaleOfServicesExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = True
        RichTextCellType5.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(10, 1).CellType = RichTextCellType5
        Me.sprNotes_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(10, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType6.MaxLength = 0
        RichTextCellType6.Multiline = True
        RichTextCellType6.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(10, 2).CellType = RichTextCellType6
        Me.sprNotes_Sheet1.Cells.Get(10, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(10, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Value = "          RevenueFromSaleOfServicesAbstract"
        Me.sprNotes_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType15.MaximumValue = 9999999999999.99R
        NumberCellType15.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(11, 1).CellType = NumberCellType15
        Me.sprNotes_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Border = LineBorder6
        NumberCellType16.MaximumValue = 9999999999999.99R
        NumberCellType16.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(11, 2).CellType = NumberCellType16
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Value = "                    RevenueFromSaleOfServicesGross"
        Me.sprNotes_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType17.DecimalPlaces = 2
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(12, 1).CellType = NumberCellType17
        Me.sprNotes_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(12, 2).CellType = NumberCellType18
        Me.sprNotes_Sheet1.Cells.Get(12, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Value = "                    BrokerageDiscountsRebatesOnRevenueFromSaleOfServices"
        Me.sprNotes_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType19.DecimalPlaces = 2
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(13, 1).CellType = NumberCellType19
        Me.sprNotes_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType20.DecimalPlaces = 2
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(13, 2).CellType = NumberCellType20
        Me.sprNotes_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Value = "                    ReturnsOnRevenueFromSaleOfServices"
        Me.sprNotes_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType21.DecimalPlaces = 2
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(14, 1).CellType = NumberCellType21
        Me.sprNotes_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(14, 2).CellType = NumberCellType22
        Me.sprNotes_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Value = "                    OtherAllowancesDeductionsOnRevenueFromSaleOfServices"
        Me.sprNotes_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(15, 1).CellType = NumberCellType23
        Me.sprNotes_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(15, 2).CellType = NumberCellType24
        Me.sprNotes_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Value = "               RevenueFromSaleOfServices"
        Me.sprNotes_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType25.DecimalPlaces = 2
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(16, 1).CellType = NumberCellType25
        Me.sprNotes_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(16, 1).Formula = "R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(16, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(16, 1).Value = 0.0R
        Me.sprNotes_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(16, 2).CellType = NumberCellType26
        Me.sprNotes_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(16, 2).Formula = "R[-4]C-R[-3]C-R[-2]C-R[-1]C"
        Me.sprNotes_Sheet1.Cells.Get(16, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(16, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(16, 2).Value = 0.0R
        Me.sprNotes_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Value = "     DisclosureOfOtherOperatingRevenuesAbstract"
        Me.sprNotes_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType27.MaximumValue = 9999999999999.99R
        NumberCellType27.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(17, 1).CellType = NumberCellType27
        Me.sprNotes_Sheet1.Cells.Get(17, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(17, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(17, 2).Border = LineBorder7
        NumberCellType28.MaximumValue = 9999999999999.99R
        NumberCellType28.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(17, 2).CellType = NumberCellType28
        Me.sprNotes_Sheet1.Cells.Get(17, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(17, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(18, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Value = "          DisclosureOfNotesOnOtherOperatingRevenuesExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType7.MaxLength = 0
        RichTextCellType7.Multiline = True
        RichTextCellType7.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(18, 1).CellType = RichTextCellType7
        Me.sprNotes_Sheet1.Cells.Get(18, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(18, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType8.MaxLength = 0
        RichTextCellType8.Multiline = True
        RichTextCellType8.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(18, 2).CellType = RichTextCellType8
        Me.sprNotes_Sheet1.Cells.Get(18, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.sprNotes_Sheet1.Cells.Get(18, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Value = "          OtherOperatingRevenuesAbstract"
        Me.sprNotes_Sheet1.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprNotes_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType29.MaximumValue = 9999999999999.99R
        NumberCellType29.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(19, 1).CellType = NumberCellType29
        Me.sprNotes_Sheet1.Cells.Get(19, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(19, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(19, 2).Border = LineBorder8
        NumberCellType30.MaximumValue = 9999999999999.99R
        NumberCellType30.MinimumValue = -9999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(19, 2).CellType = NumberCellType30
        Me.sprNotes_Sheet1.Cells.Get(19, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(19, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(20, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNotes_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(20, 0).Value = "                    NetGainLossOnForeignCurrencyFluctuationsTreatedAsOtherOpe" &
    "ratingRevenue"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub

End Class
