Partial Class frmNotesSubclasificationOne
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.btnPreviewPrintTradeReceivables.TabIndex = 62
        Me.btnPreviewPrintTradeReceivables.Text = "&Preview / Print"
        Me.btnPreviewPrintTradeReceivables.UseVisualStyleBackColor = True
        '
        'lblFY7
        '
        Me.lblFY7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY7.Location = New System.Drawing.Point(115, 22)
        Me.lblFY7.Name = "lblFY7"
        Me.lblFY7.Size = New System.Drawing.Size(172, 17)
        Me.lblFY7.TabIndex = 4
        Me.lblFY7.Visible = False
        '
        'btnCloseTradeReceivables
        '
        Me.btnCloseTradeReceivables.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseTradeReceivables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseTradeReceivables.ForeColor = System.Drawing.Color.Black
        Me.btnCloseTradeReceivables.Location = New System.Drawing.Point(373, 47)
        Me.btnCloseTradeReceivables.Name = "btnCloseTradeReceivables"
        Me.btnCloseTradeReceivables.Size = New System.Drawing.Size(75, 25)
        Me.btnCloseTradeReceivables.TabIndex = 2
        Me.btnCloseTradeReceivables.Text = "&Close"
        Me.btnCloseTradeReceivables.UseVisualStyleBackColor = False
        '
        'btnSaveTradeReceivables
        '
        Me.btnSaveTradeReceivables.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveTradeReceivables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTradeReceivables.ForeColor = System.Drawing.Color.Black
        Me.btnSaveTradeReceivables.Location = New System.Drawing.Point(8, 47)
        Me.btnSaveTradeReceivables.Name = "btnSaveTradeReceivables"
        Me.btnSaveTradeReceivables.Size = New System.Drawing.Size(75, 25)
        Me.btnSaveTradeReceivables.TabIndex = 1
        Me.btnSaveTradeReceivables.Text = "&Save"
        Me.btnSaveTradeReceivables.UseVisualStyleBackColor = False
        '
        'btnDeleteTradeReceivables
        '
        Me.btnDeleteTradeReceivables.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteTradeReceivables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteTradeReceivables.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteTradeReceivables.Location = New System.Drawing.Point(294, 47)
        Me.btnDeleteTradeReceivables.Name = "btnDeleteTradeReceivables"
        Me.btnDeleteTradeReceivables.Size = New System.Drawing.Size(75, 25)
        Me.btnDeleteTradeReceivables.TabIndex = 144
        Me.btnDeleteTradeReceivables.Text = "&Delete"
        Me.btnDeleteTradeReceivables.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Financial Year"
        Me.Label5.Visible = False
        '
        'GrpForeignBankBalance
        '
        Me.GrpForeignBankBalance.Controls.Add(Me.btnValidateDataPrintForeignBank)
        Me.GrpForeignBankBalance.Controls.Add(Me.btnPreviewPrintForeignBank)
        Me.GrpForeignBankBalance.Controls.Add(Me.btnCloseForeignBank)
        Me.GrpForeignBankBalance.Controls.Add(Me.btnSaveForeignBank)
        Me.GrpForeignBankBalance.Controls.Add(Me.SprForeignBanksBalance)
        Me.GrpForeignBankBalance.Controls.Add(Me.lblFY9)
        Me.GrpForeignBankBalance.Controls.Add(Me.Label12)
        Me.GrpForeignBankBalance.Controls.Add(Me.btnDeleteForeignBank)
        Me.GrpForeignBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpForeignBankBalance.ForeColor = System.Drawing.Color.Maroon
        Me.GrpForeignBankBalance.Location = New System.Drawing.Point(12, 52)
        Me.GrpForeignBankBalance.Name = "GrpForeignBankBalance"
        Me.GrpForeignBankBalance.Size = New System.Drawing.Size(664, 386)
        Me.GrpForeignBankBalance.TabIndex = 181
        Me.GrpForeignBankBalance.TabStop = False
        Me.GrpForeignBankBalance.Text = "Disclosure of details of balances with foreign banks"
        Me.GrpForeignBankBalance.Visible = False
        '
        'btnValidateDataPrintForeignBank
        '
        Me.btnValidateDataPrintForeignBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataPrintForeignBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataPrintForeignBank.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataPrintForeignBank.Location = New System.Drawing.Point(100, 47)
        Me.btnValidateDataPrintForeignBank.Name = "btnValidateDataPrintForeignBank"
        Me.btnValidateDataPrintForeignBank.Size = New System.Drawing.Size(100, 25)
        Me.btnValidateDataPrintForeignBank.TabIndex = 141
        Me.btnValidateDataPrintForeignBank.Text = "&Validate Data"
        Me.btnValidateDataPrintForeignBank.UseVisualStyleBackColor = True
        '
        'btnPreviewPrintForeignBank
        '
        Me.btnPreviewPrintForeignBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintForeignBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrintForeignBank.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrintForeignBank.Location = New System.Drawing.Point(206, 47)
        Me.btnPreviewPrintForeignBank.Name = "btnPreviewPrintForeignBank"
        Me.btnPreviewPrintForeignBank.Size = New System.Drawing.Size(100, 25)
        Me.btnPreviewPrintForeignBank.TabIndex = 62
        Me.btnPreviewPrintForeignBank.Text = "&Preview / Print"
        Me.btnPreviewPrintForeignBank.UseVisualStyleBackColor = True
        '
        'btnCloseForeignBank
        '
        Me.btnCloseForeignBank.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseForeignBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseForeignBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseForeignBank.ForeColor = System.Drawing.Color.Black
        Me.btnCloseForeignBank.Location = New System.Drawing.Point(392, 47)
        Me.btnCloseForeignBank.Name = "btnCloseForeignBank"
        Me.btnCloseForeignBank.Size = New System.Drawing.Size(75, 25)
        Me.btnCloseForeignBank.TabIndex = 2
        Me.btnCloseForeignBank.Text = "&Close"
        Me.btnCloseForeignBank.UseVisualStyleBackColor = False
        '
        'btnSaveForeignBank
        '
        Me.btnSaveForeignBank.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveForeignBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveForeignBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveForeignBank.ForeColor = System.Drawing.Color.Black
        Me.btnSaveForeignBank.Location = New System.Drawing.Point(19, 47)
        Me.btnSaveForeignBank.Name = "btnSaveForeignBank"
        Me.btnSaveForeignBank.Size = New System.Drawing.Size(75, 25)
        Me.btnSaveForeignBank.TabIndex = 1
        Me.btnSaveForeignBank.Text = "&Save"
        Me.btnSaveForeignBank.UseVisualStyleBackColor = False
        '
        'SprForeignBanksBalance
        '
        Me.SprForeignBanksBalance.About = "3.0.2004.2005"
        Me.SprForeignBanksBalance.AccessibleDescription = "SprForeignBanksBalance, Sheet1, Row 0, Column 0, "
        Me.SprForeignBanksBalance.BackColor = System.Drawing.SystemColors.Control
        Me.SprForeignBanksBalance.ContextMenuStrip = Me.ContextMenuStrip2
        Me.SprForeignBanksBalance.EditModeReplace = True
        Me.SprForeignBanksBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprForeignBanksBalance.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.SprForeignBanksBalance.Location = New System.Drawing.Point(19, 78)
        Me.SprForeignBanksBalance.Name = "SprForeignBanksBalance"
        Me.SprForeignBanksBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprForeignBanksBalance.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprForeignBanksBalance_Sheet1})
        Me.SprForeignBanksBalance.Size = New System.Drawing.Size(617, 294)
        Me.SprForeignBanksBalance.TabIndex = 139
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprForeignBanksBalance.TextTipAppearance = TipAppearance1
        Me.SprForeignBanksBalance.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprForeignBanksBalance_Sheet1.Reset()
        Me.SprForeignBanksBalance_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprForeignBanksBalance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprForeignBanksBalance_Sheet1.ColumnCount = 4
        Me.SprForeignBanksBalance_Sheet1.RowCount = 9
        Me.SprForeignBanksBalance_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(0, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(0, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(0, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(0, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(1, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(1, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(1, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(1, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(2, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(2, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(2, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(2, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(3, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(3, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(3, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(3, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(4, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(4, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(4, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(4, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(5, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(5, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(5, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(5, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(6, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(6, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(6, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(6, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(7, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(7, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(7, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(7, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(8, 0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(8, 1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(8, 2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Cells.Get(8, 3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of foreign bank"
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nationality of foreign bank"
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Balance outstanding with foreign bank"
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Maximum balance outstanding during year with foreign bank"
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprForeignBanksBalance_Sheet1.ColumnHeader.Rows.Get(0).Height = 65.0!
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(0).Label = "Name of foreign bank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(0).Tag = "NameOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(0).Width = 137.0!
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(1).Label = "Nationality of foreign bank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(1).Tag = "NationalityOfForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(1).Width = 149.0!
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(2).Label = "Balance outstanding with foreign bank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(2).Tag = "BalanceOutstandingWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(2).Width = 128.0!
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(3).CellType = NumberCellType11
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(3).Label = "Maximum balance outstanding during year with foreign bank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(3).Tag = "MaximumBalanceOutstandingDuringYearWithForeignBank"
        Me.SprForeignBanksBalance_Sheet1.Columns.Get(3).Width = 152.0!
        Me.SprForeignBanksBalance_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprForeignBanksBalance_Sheet1.RowHeader.Columns.Get(0).Width = 47.0!
        Me.SprForeignBanksBalance_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprForeignBanksBalance_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(0).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(1).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(2).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(3).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(4).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(5).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(6).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(7).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.Rows.Get(8).Height = 25.0!
        Me.SprForeignBanksBalance_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprForeignBanksBalance_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprForeignBanksBalance_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprForeignBanksBalance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblFY9
        '
        Me.lblFY9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY9.Location = New System.Drawing.Point(127, 22)
        Me.lblFY9.Name = "lblFY9"
        Me.lblFY9.Size = New System.Drawing.Size(172, 21)
        Me.lblFY9.TabIndex = 4
        Me.lblFY9.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Financial Year"
        Me.Label12.Visible = False
        '
        'btnDeleteForeignBank
        '
        Me.btnDeleteForeignBank.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteForeignBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteForeignBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteForeignBank.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteForeignBank.Location = New System.Drawing.Point(312, 47)
        Me.btnDeleteForeignBank.Name = "btnDeleteForeignBank"
        Me.btnDeleteForeignBank.Size = New System.Drawing.Size(75, 25)
        Me.btnDeleteForeignBank.TabIndex = 140
        Me.btnDeleteForeignBank.Text = "&Delete"
        Me.btnDeleteForeignBank.UseVisualStyleBackColor = False
        '
        'GrpClassificationInventories
        '
        Me.GrpClassificationInventories.Controls.Add(Me.btnValidateDataClassificationInventories)
        Me.GrpClassificationInventories.Controls.Add(Me.btnCloseClassificationInventories)
        Me.GrpClassificationInventories.Controls.Add(Me.Label1)
        Me.GrpClassificationInventories.Controls.Add(Me.SprClassificationInventories)
        Me.GrpClassificationInventories.Controls.Add(Me.btnPreviewPrintClassificationInventories)
        Me.GrpClassificationInventories.Controls.Add(Me.lblFY6)
        Me.GrpClassificationInventories.Controls.Add(Me.Label7)
        Me.GrpClassificationInventories.Controls.Add(Me.btnSaveClassificationInventories)
        Me.GrpClassificationInventories.Controls.Add(Me.btnDeleteClassificationInventories)
        Me.GrpClassificationInventories.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpClassificationInventories.ForeColor = System.Drawing.Color.Maroon
        Me.GrpClassificationInventories.Location = New System.Drawing.Point(5, 4)
        Me.GrpClassificationInventories.Name = "GrpClassificationInventories"
        Me.GrpClassificationInventories.Size = New System.Drawing.Size(866, 507)
        Me.GrpClassificationInventories.TabIndex = 171
        Me.GrpClassificationInventories.TabStop = False
        Me.GrpClassificationInventories.Text = "Classification of inventories"
        Me.GrpClassificationInventories.Visible = False
        '
        'btnValidateDataClassificationInventories
        '
        Me.btnValidateDataClassificationInventories.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataClassificationInventories.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataClassificationInventories.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataClassificationInventories.Location = New System.Drawing.Point(96, 44)
        Me.btnValidateDataClassificationInventories.Name = "btnValidateDataClassificationInventories"
        Me.btnValidateDataClassificationInventories.Size = New System.Drawing.Size(100, 25)
        Me.btnValidateDataClassificationInventories.TabIndex = 143
        Me.btnValidateDataClassificationInventories.Text = "&Validate Data"
        Me.btnValidateDataClassificationInventories.UseVisualStyleBackColor = True
        '
        'btnCloseClassificationInventories
        '
        Me.btnCloseClassificationInventories.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseClassificationInventories.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseClassificationInventories.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseClassificationInventories.ForeColor = System.Drawing.Color.Black
        Me.btnCloseClassificationInventories.Location = New System.Drawing.Point(383, 44)
        Me.btnCloseClassificationInventories.Name = "btnCloseClassificationInventories"
        Me.btnCloseClassificationInventories.Size = New System.Drawing.Size(75, 25)
        Me.btnCloseClassificationInventories.TabIndex = 2
        Me.btnCloseClassificationInventories.Text = "&Close"
        Me.btnCloseClassificationInventories.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 485)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(291, 15)
        Me.Label1.TabIndex = 141
        Me.Label1.Text = "Note : The fields with * are Mandatory Fields"
        '
        'SprClassificationInventories
        '
        Me.SprClassificationInventories.About = "3.0.2004.2005"
        Me.SprClassificationInventories.AccessibleDescription = "SprClassificationInventories, Sheet1, Row 0, Column 0,      CompanyTotalInventoriesMemb" & _
    "er"
        Me.SprClassificationInventories.BackColor = System.Drawing.SystemColors.Control
        Me.SprClassificationInventories.EditModeReplace = True
        Me.SprClassificationInventories.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.SprClassificationInventories.Location = New System.Drawing.Point(16, 75)
        Me.SprClassificationInventories.Name = "SprClassificationInventories"
        Me.SprClassificationInventories.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprClassificationInventories.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprClassificationInventories_Sheet1})
        Me.SprClassificationInventories.Size = New System.Drawing.Size(832, 403)
        Me.SprClassificationInventories.TabIndex = 138
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprClassificationInventories.TextTipAppearance = TipAppearance2
        Me.SprClassificationInventories.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.SprClassificationInventories_Sheet1.Reset()
        Me.SprClassificationInventories_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprClassificationInventories_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprClassificationInventories_Sheet1.ColumnCount = 7
        Me.SprClassificationInventories_Sheet1.RowCount = 13
        Me.SprClassificationInventories_Sheet1.RowHeader.ColumnCount = 0
        Me.SprClassificationInventories_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 0).Value = "     CompanyTotalInventoriesMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).Formula = "SUM(R[1]C:R[9]C)"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).Locked = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 1).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).Formula = "SUM(R[1]C:R[9]C)"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).Locked = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 2).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).Formula = "SUM(R[1]C:R[9]C)"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).Locked = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 5).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).Formula = "SUM(R[1]C:R[9]C)"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).Locked = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(0, 6).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 0).Value = "          RawMaterialsMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(1, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 0).Value = "          WorkInProgressMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(2, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 0).Value = "          FinishedGoodsMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(3, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 0).Value = "          StockInTradeMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(4, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 0).Value = "          StoresAndSparesMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(5, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 0).Value = "          LooseToolsMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(6, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 0).Value = "          TransferableDevelopmentRightsMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(7, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 0).Value = "          CertifiedEmissionRightsMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 4).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(8, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 0).Value = "          OtherInventoriesMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 1).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 2).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 3).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 5).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).Locked = True
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).TabStop = False
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(9, 6).Value = 0
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 0).Value = "               WasteMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(10, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 0).Value = "               ScrapMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(11, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 0).Value = "               OtherInventoriesOthersMember"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 2).Tag = "GoodsInTransit"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 3).Tag = "ModeOfValuation"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 4).Tag = "NatureOfOtherInventories"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 5).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 5).Tag = "NumberOfCertifiedEmissionRightsHeldAsInventory"
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 6).BackColor = System.Drawing.Color.White
        Me.SprClassificationInventories_Sheet1.Cells.Get(12, 6).Tag = "NumberOfCertifiedEmissionRightsUnderCertification"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Details of inventories"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Inventories *"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Goods in transit"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Mode of valuation *"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Nature of other inventories"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Number of certified emission rights held as inventory"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Number of certified emission rights under certification"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprClassificationInventories_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprClassificationInventories_Sheet1.ColumnHeader.Rows.Get(0).Height = 74.0!
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType3.MaxLength = 2147483647
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).Label = "Details of inventories"
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).Locked = True
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).TabStop = False
        Me.SprClassificationInventories_Sheet1.Columns.Get(0).Width = 267.0!
        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 9999999999999.99R
        NumberCellType22.MinimumValue = -99999999999.99R
        Me.SprClassificationInventories_Sheet1.Columns.Get(1).CellType = NumberCellType22
        Me.SprClassificationInventories_Sheet1.Columns.Get(1).Label = "Inventories *"
        Me.SprClassificationInventories_Sheet1.Columns.Get(1).Tag = "Inventories"
        Me.SprClassificationInventories_Sheet1.Columns.Get(1).Width = 82.0!
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.SprClassificationInventories_Sheet1.Columns.Get(2).CellType = NumberCellType3
    End Sub

End Class
