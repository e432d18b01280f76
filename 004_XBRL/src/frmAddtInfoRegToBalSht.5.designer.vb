Partial Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder44 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder45 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder46 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder47 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder48 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder49 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder50 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder51 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder52 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder53 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder54 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder55 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder56 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder57 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder58 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder59 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder60 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder61 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder62 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder63 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder64 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder65 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder66 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder67 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder68 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder69 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder70 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder71 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder72 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder73 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder74 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder75 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder76 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder77 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder78 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim LineBorder79 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder80 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Dim LineBorder81 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 0, True, True, False, True)
        Me.grpFootNote.TabIndex = 36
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
        Me.txtFootNote.Location = New System.Drawing.Point(17, 88)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(479, 110)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Element Name"
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(807, 267)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 88
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(59, 166)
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
        Me.lblstatus.Location = New System.Drawing.Point(506, 20)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(43, 13)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'grpAcquisition
        '
        Me.grpAcquisition.Controls.Add(Me.btnValidateDataPrintAcquisition)
        Me.grpAcquisition.Controls.Add(Me.btnPreviewPrintAcquisition)
        Me.grpAcquisition.Controls.Add(Me.btnClose)
        Me.grpAcquisition.Controls.Add(Me.btnSaveAcquisition)
        Me.grpAcquisition.Controls.Add(Me.lblFY)
        Me.grpAcquisition.Controls.Add(Me.Label6)
        Me.grpAcquisition.Controls.Add(Me.sprAcquisition)
        Me.grpAcquisition.Controls.Add(Me.btnDeleteAcquisition)
        Me.grpAcquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAcquisition.ForeColor = System.Drawing.Color.Maroon
        Me.grpAcquisition.Location = New System.Drawing.Point(789, 476)
        Me.grpAcquisition.Name = "grpAcquisition"
        Me.grpAcquisition.Size = New System.Drawing.Size(206, 29)
        Me.grpAcquisition.TabIndex = 112
        Me.grpAcquisition.TabStop = False
        Me.grpAcquisition.Text = "Acquisition and disposal of investments"
        Me.grpAcquisition.Visible = False
        '
        'btnValidateDataPrintAcquisition
        '
        Me.btnValidateDataPrintAcquisition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataPrintAcquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataPrintAcquisition.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataPrintAcquisition.Location = New System.Drawing.Point(648, 301)
        Me.btnValidateDataPrintAcquisition.Name = "btnValidateDataPrintAcquisition"
        Me.btnValidateDataPrintAcquisition.Size = New System.Drawing.Size(113, 25)
        Me.btnValidateDataPrintAcquisition.TabIndex = 16
        Me.btnValidateDataPrintAcquisition.Text = "&Validate Data"
        Me.btnValidateDataPrintAcquisition.UseVisualStyleBackColor = True
        Me.btnValidateDataPrintAcquisition.Visible = False
        '
        'btnPreviewPrintAcquisition
        '
        Me.btnPreviewPrintAcquisition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintAcquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrintAcquisition.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrintAcquisition.Location = New System.Drawing.Point(392, 301)
        Me.btnPreviewPrintAcquisition.Name = "btnPreviewPrintAcquisition"
        Me.btnPreviewPrintAcquisition.Size = New System.Drawing.Size(113, 26)
        Me.btnPreviewPrintAcquisition.TabIndex = 10
        Me.btnPreviewPrintAcquisition.Text = "&Preview / Print"
        Me.btnPreviewPrintAcquisition.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(579, 301)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 25)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveAcquisition
        '
        Me.btnSaveAcquisition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAcquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAcquisition.ForeColor = System.Drawing.Color.Black
        Me.btnSaveAcquisition.Location = New System.Drawing.Point(273, 301)
        Me.btnSaveAcquisition.Name = "btnSaveAcquisition"
        Me.btnSaveAcquisition.Size = New System.Drawing.Size(113, 26)
        Me.btnSaveAcquisition.TabIndex = 8
        Me.btnSaveAcquisition.Text = "&Save Acquisition"
        Me.btnSaveAcquisition.UseVisualStyleBackColor = True
        '
        'lblFY
        '
        Me.lblFY.ForeColor = System.Drawing.Color.Maroon
        Me.lblFY.Location = New System.Drawing.Point(144, 19)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(144, 16)
        Me.lblFY.TabIndex = 7
        Me.lblFY.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Financial Year"
        Me.Label6.Visible = False
        '
        'sprAcquisition
        '
        Me.sprAcquisition.About = "3.0.2004.2005"
        Me.sprAcquisition.AccessibleDescription = "sprAcquisition, Sheet1, Row 0, Column 0, "
        Me.sprAcquisition.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAcquisition.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprAcquisition.EditModeReplace = True
        Me.sprAcquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAcquisition.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAcquisition.Location = New System.Drawing.Point(12, 45)
        Me.sprAcquisition.Name = "sprAcquisition"
        Me.sprAcquisition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAcquisition.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAcquisition_Sheet1})
        Me.sprAcquisition.Size = New System.Drawing.Size(986, 245)
        Me.sprAcquisition.TabIndex = 1
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAcquisition.TextTipAppearance = TipAppearance1
        Me.sprAcquisition.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprAcquisition_Sheet1
        '
        Me.sprAcquisition_Sheet1.Reset()
        Me.sprAcquisition_Sheet1.SheetName = "Sheet1"
        Me.sprAcquisition_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAcquisition_Sheet1.ColumnCount = 7
        Me.sprAcquisition_Sheet1.RowCount = 10
        Me.sprAcquisition_Sheet1.Cells.Get(0, 0).Border = LineBorder44
        Me.sprAcquisition_Sheet1.Cells.Get(0, 0).Tag = "NatureOfInvestmentPurchasedOrSoldDuringPeriod"
        Me.sprAcquisition_Sheet1.Cells.Get(0, 1).Border = LineBorder45
        Me.sprAcquisition_Sheet1.Cells.Get(0, 1).Tag = "TypeOfInvestment"
        Me.sprAcquisition_Sheet1.Cells.Get(0, 2).Border = LineBorder46
        Me.sprAcquisition_Sheet1.Cells.Get(0, 3).Border = LineBorder47
        Me.sprAcquisition_Sheet1.Cells.Get(0, 3).Tag = "FaceValueOfUnitsPurchased"
        Me.sprAcquisition_Sheet1.Cells.Get(0, 4).Border = LineBorder48
        Me.sprAcquisition_Sheet1.Cells.Get(0, 4).Tag = "PurchasePricePerUnit"
        Me.sprAcquisition_Sheet1.Cells.Get(0, 5).Border = LineBorder49
        Me.sprAcquisition_Sheet1.Cells.Get(0, 5).Tag = "NumberOfUnitsSold"
        Me.sprAcquisition_Sheet1.Cells.Get(0, 6).Border = LineBorder50
        Me.sprAcquisition_Sheet1.Cells.Get(0, 6).Tag = "SellingPricePerUnit"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Nature of investment purchased or sold during period"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Type of investment"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Number of units purchased"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Face value of units purchased"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Purchase price per unit"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Number of units sold"
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprAcquisition_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Selling price per unit"
        Me.sprAcquisition_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAcquisition_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAcquisition_Sheet1.ColumnHeader.Rows.Get(0).Height = 41.0!
        Me.sprAcquisition_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.PeachPuff
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprAcquisition_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.sprAcquisition_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAcquisition_Sheet1.Columns.Get(0).Label = "Nature of investment purchased or sold during period"
        Me.sprAcquisition_Sheet1.Columns.Get(0).Tag = "NatureOfInvestmentPurchasedOrSoldDuringPeriod"
        Me.sprAcquisition_Sheet1.Columns.Get(0).Width = 169.0!
        TextCellType5.MaxLength = 0
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprAcquisition_Sheet1.Columns.Get(1).CellType = TextCellType5
        Me.sprAcquisition_Sheet1.Columns.Get(1).Label = "Type of investment"
        Me.sprAcquisition_Sheet1.Columns.Get(1).Tag = "TypeOfInvestment"
        Me.sprAcquisition_Sheet1.Columns.Get(1).Width = 132.0!
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType6.MaxLength = 15
        Me.sprAcquisition_Sheet1.Columns.Get(2).CellType = TextCellType6
        Me.sprAcquisition_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprAcquisition_Sheet1.Columns.Get(2).Label = "Number of units purchased"
        Me.sprAcquisition_Sheet1.Columns.Get(2).Tag = "NumberOfUnitsPurchased"
        Me.sprAcquisition_Sheet1.Columns.Get(2).Width = 129.0!
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprAcquisition_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprAcquisition_Sheet1.Columns.Get(3).Label = "Face value of units purchased"
        Me.sprAcquisition_Sheet1.Columns.Get(3).Tag = "FaceValueOfUnitsPurchased"
        Me.sprAcquisition_Sheet1.Columns.Get(3).Width = 128.0!
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999.99R
        Me.sprAcquisition_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.sprAcquisition_Sheet1.Columns.Get(4).Label = "Purchase price per unit"
        Me.sprAcquisition_Sheet1.Columns.Get(4).Tag = "PurchasePricePerUnit"
        Me.sprAcquisition_Sheet1.Columns.Get(4).Width = 131.0!
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999.99R
        Me.sprAcquisition_Sheet1.Columns.Get(5).CellType = NumberCellType3
        Me.sprAcquisition_Sheet1.Columns.Get(5).Label = "Number of units sold"
        Me.sprAcquisition_Sheet1.Columns.Get(5).Tag = "NumberOfUnitsSold"
        Me.sprAcquisition_Sheet1.Columns.Get(5).Width = 126.0!
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999.99R
        Me.sprAcquisition_Sheet1.Columns.Get(6).CellType = NumberCellType4
        Me.sprAcquisition_Sheet1.Columns.Get(6).Label = "Selling price per unit"
        Me.sprAcquisition_Sheet1.Columns.Get(6).Tag = "SellingPricePerUnit"
        Me.sprAcquisition_Sheet1.Columns.Get(6).Width = 130.0!
        Me.sprAcquisition_Sheet1.FrozenColumnCount = 1
        Me.sprAcquisition_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.DimGray)
        Me.sprAcquisition_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAcquisition_Sheet1.RowHeader.Columns.Get(0).Width = 37.0!
        Me.sprAcquisition_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAcquisition_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAcquisition_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAcquisition_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAcquisition_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.DimGray)
        Me.sprAcquisition_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAcquisition.SetViewportLeftColumn(0, 0, 1)
        Me.sprAcquisition.SetActiveViewport(0, 0, -1)
        '
        'btnDeleteAcquisition
        '
        Me.btnDeleteAcquisition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAcquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteAcquisition.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteAcquisition.Location = New System.Drawing.Point(511, 301)
        Me.btnDeleteAcquisition.Name = "btnDeleteAcquisition"
        Me.btnDeleteAcquisition.Size = New System.Drawing.Size(63, 25)
        Me.btnDeleteAcquisition.TabIndex = 15
        Me.btnDeleteAcquisition.Text = "&Delete"
        Me.btnDeleteAcquisition.UseVisualStyleBackColor = True
        '
        'sprShareHolding
        '
        Me.sprShareHolding.About = "3.0.2004.2005"
        Me.sprShareHolding.AccessibleDescription = "sprShareHolding, Sheet1, Row 0, Column 0, "
        Me.sprShareHolding.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprShareHolding.EditModeReplace = True
        Me.sprShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprShareHolding.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprShareHolding.Location = New System.Drawing.Point(16, 52)
        Me.sprShareHolding.Name = "sprShareHolding"
        Me.sprShareHolding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprShareHolding.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprShareHolding_Sheet1})
        Me.sprShareHolding.Size = New System.Drawing.Size(949, 496)
        Me.sprShareHolding.TabIndex = 17
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprShareHolding.TextTipAppearance = TipAppearance3
        '
        'sprShareHolding_Sheet1
        '
        Me.sprShareHolding_Sheet1.Reset()
        Me.sprShareHolding_Sheet1.SheetName = "Sheet1"
        Me.sprShareHolding_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprShareHolding_Sheet1.ColumnCount = 10
        Me.sprShareHolding_Sheet1.ColumnHeader.RowCount = 3
        Me.sprShareHolding_Sheet1.RowCount = 30
        Me.sprShareHolding_Sheet1.RowHeader.ColumnCount = 0
        Me.sprShareHolding_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(0, 0).Border = LineBorder51
        Me.sprShareHolding_Sheet1.Cells.Get(0, 0).CellType = TextCellType7
        Me.sprShareHolding_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(0, 0).Tag = "Number of shares held by Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 0).Value = "Number of shares held by Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 1).Border = LineBorder52
        Me.sprShareHolding_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(0, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(0, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(0, 2).Border = LineBorder53
        Me.sprShareHolding_Sheet1.Cells.Get(0, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 3).Border = LineBorder54
        Me.sprShareHolding_Sheet1.Cells.Get(0, 3).Tag = "FaceValueOfUnitsPurchased"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 4).Border = LineBorder55
        Me.sprShareHolding_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(0, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(0, 5).Border = LineBorder56
        Me.sprShareHolding_Sheet1.Cells.Get(0, 5).Tag = "NumberOfUnitsSold"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(0, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(0, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(0, 9).Border = LineBorder57
        Me.sprShareHolding_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(0, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(0, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(1, 0).CellType = TextCellType8
        Me.sprShareHolding_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(1, 0).Value = "Percentage of shares held by Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 1).Border = LineBorder58
        Me.sprShareHolding_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(1, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(1, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(1, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 4).Border = LineBorder59
        Me.sprShareHolding_Sheet1.Cells.Get(1, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(1, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(1, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(1, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(1, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(1, 9).Border = LineBorder60
        Me.sprShareHolding_Sheet1.Cells.Get(1, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(1, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(1, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(2, 0).CellType = TextCellType9
        Me.sprShareHolding_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(2, 0).Value = "Number of shares held by non-resident Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 1).Border = LineBorder61
        Me.sprShareHolding_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(2, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(2, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(2, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 4).Border = LineBorder62
        Me.sprShareHolding_Sheet1.Cells.Get(2, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(2, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(2, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(2, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(2, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(2, 9).Border = LineBorder63
        Me.sprShareHolding_Sheet1.Cells.Get(2, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(2, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(2, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(3, 0).CellType = TextCellType10
        Me.sprShareHolding_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(3, 0).Value = "Percentage of shares held by non-resident Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 1).Border = LineBorder64
        Me.sprShareHolding_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(3, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(3, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(3, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 4).Border = LineBorder65
        Me.sprShareHolding_Sheet1.Cells.Get(3, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(3, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(3, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(3, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(3, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(3, 9).Border = LineBorder66
        Me.sprShareHolding_Sheet1.Cells.Get(3, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(3, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(3, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(4, 0).CellType = TextCellType11
        Me.sprShareHolding_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(4, 0).Value = "Number of shares held by foreign national other than non-resident Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 1).Border = LineBorder67
        Me.sprShareHolding_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(4, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(4, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(4, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 4).Border = LineBorder68
        Me.sprShareHolding_Sheet1.Cells.Get(4, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(4, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(4, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(4, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(4, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(4, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(4, 9).Border = LineBorder69
        Me.sprShareHolding_Sheet1.Cells.Get(4, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(4, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(4, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(5, 0).CellType = TextCellType12
        Me.sprShareHolding_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(5, 0).Value = "Percentage of shares held by foreign national other than non-resident Indian"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 1).Border = LineBorder70
        Me.sprShareHolding_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(5, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(5, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(5, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 4).Border = LineBorder71
        Me.sprShareHolding_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(5, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(5, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(5, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(5, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(5, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(5, 9).Border = LineBorder72
        Me.sprShareHolding_Sheet1.Cells.Get(5, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(5, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(5, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(6, 0).CellType = TextCellType13
        Me.sprShareHolding_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(6, 0).Value = "Number of shares held by central government"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 1).Border = LineBorder73
        Me.sprShareHolding_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(6, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(6, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(6, 2).Tag = "PromotersMember"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 4).Border = LineBorder74
        Me.sprShareHolding_Sheet1.Cells.Get(6, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(6, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(6, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(6, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(6, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(6, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(6, 9).Border = LineBorder75
        Me.sprShareHolding_Sheet1.Cells.Get(6, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(6, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(6, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(7, 0).CellType = TextCellType14
        Me.sprShareHolding_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(7, 0).Value = "Percentage of shares held by central government"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 1).Border = LineBorder76
        Me.sprShareHolding_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(7, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(7, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(7, 4).Border = LineBorder77
        Me.sprShareHolding_Sheet1.Cells.Get(7, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(7, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(7, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(7, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(7, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(7, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(7, 9).Border = LineBorder78
        Me.sprShareHolding_Sheet1.Cells.Get(7, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(7, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(7, 9).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareHolding_Sheet1.Cells.Get(8, 0).CellType = TextCellType15
        Me.sprShareHolding_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprShareHolding_Sheet1.Cells.Get(8, 0).Value = "Number of shares held by state government"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 1).Border = LineBorder79
        Me.sprShareHolding_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(8, 1).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprShareHolding_Sheet1.Cells.Get(8, 1).Tag = "TypeOfInvestment"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 1).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(8, 4).Border = LineBorder80
        Me.sprShareHolding_Sheet1.Cells.Get(8, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(8, 4).Formula = "RC[1]+RC[2]"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 4).Tag = "PurchasePricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 4).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(8, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(8, 7).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 7).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(8, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(8, 8).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 8).Value = 0
        Me.sprShareHolding_Sheet1.Cells.Get(8, 9).Border = LineBorder81
        Me.sprShareHolding_Sheet1.Cells.Get(8, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprShareHolding_Sheet1.Cells.Get(8, 9).Formula = "RC[-6]+RC[-3]"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 9).Tag = "SellingPricePerUnit"
        Me.sprShareHolding_Sheet1.Cells.Get(8, 9).Value = 0

    End Sub

End Class
