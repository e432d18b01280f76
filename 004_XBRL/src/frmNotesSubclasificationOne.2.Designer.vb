Partial Class frmNotesSubclasificationOne
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Me.GprBankBalance = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataPrintBankBalance = New System.Windows.Forms.Button()
        Me.btnPreviewPrintBankBalance = New System.Windows.Forms.Button()
        Me.btnCloseBankBalance = New System.Windows.Forms.Button()
        Me.btnSaveBankBalance = New System.Windows.Forms.Button()
        Me.sprBankBalance = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprBankBalance_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblFY8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnDeleteBankBalance = New System.Windows.Forms.Button()
        Me.GrpTradeReceivables = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataPrintTradeReceivables = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SprTradeReceivables = New FarPoint.Win.Spread.FpSpread()
        Me.SprTradeReceivables_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnPreviewPrintTradeReceivables = New System.Windows.Forms.Button()
        Me.lblFY7 = New System.Windows.Forms.Label()
        Me.btnCloseTradeReceivables = New System.Windows.Forms.Button()
        Me.btnSaveTradeReceivables = New System.Windows.Forms.Button()
        Me.btnDeleteTradeReceivables = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrpForeignBankBalance = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataPrintForeignBank = New System.Windows.Forms.Button()
        Me.btnPreviewPrintForeignBank = New System.Windows.Forms.Button()
        Me.btnCloseForeignBank = New System.Windows.Forms.Button()
        Me.btnSaveForeignBank = New System.Windows.Forms.Button()
        Me.SprForeignBanksBalance = New FarPoint.Win.Spread.FpSpread()
        Me.SprForeignBanksBalance_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblFY9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnDeleteForeignBank = New System.Windows.Forms.Button()
        Me.GrpClassificationInventories = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataClassificationInventories = New System.Windows.Forms.Button()
        Me.btnCloseClassificationInventories = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SprClassificationInventories = New FarPoint.Win.Spread.FpSpread()
        Me.SprClassificationInventories_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnPreviewPrintClassificationInventories = New System.Windows.Forms.Button()
        Me.lblFY6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnSaveClassificationInventories = New System.Windows.Forms.Button()
        Me.btnDeleteClassificationInventories = New System.Windows.Forms.Button()
        Me.grpDisclosureBreakupofProvisionsFirst = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataBreakUpofProvision = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sprDisclosureBreakupofProvisionsFirst = New FarPoint.Win.Spread.FpSpread()
        Me.sprDisclosureBreakupofProvisionsFirst_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnPrintPreview = New System.Windows.Forms.Button()
        Me.lblFY1 = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btnDeleteBreakUpofProvision = New System.Windows.Forms.Button()
        Me.GprBankBalance.SuspendLayout()
        CType(Me.sprBankBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprBankBalance_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpTradeReceivables.SuspendLayout()
        CType(Me.SprTradeReceivables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprTradeReceivables_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpForeignBankBalance.SuspendLayout()
        CType(Me.SprForeignBanksBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprForeignBanksBalance_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpClassificationInventories.SuspendLayout()
        CType(Me.SprClassificationInventories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprClassificationInventories_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDisclosureBreakupofProvisionsFirst.SuspendLayout()
        CType(Me.sprDisclosureBreakupofProvisionsFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDisclosureBreakupofProvisionsFirst_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GprBankBalance
        '
        Me.GprBankBalance.Controls.Add(Me.btnValidateDataPrintBankBalance)
        Me.GprBankBalance.Controls.Add(Me.btnPreviewPrintBankBalance)
        Me.GprBankBalance.Controls.Add(Me.btnCloseBankBalance)
        Me.GprBankBalance.Controls.Add(Me.btnSaveBankBalance)
        Me.GprBankBalance.Controls.Add(Me.sprBankBalance)
        Me.GprBankBalance.Controls.Add(Me.lblFY8)
        Me.GprBankBalance.Controls.Add(Me.Label10)
        Me.GprBankBalance.Controls.Add(Me.btnDeleteBankBalance)
        Me.GprBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GprBankBalance.ForeColor = System.Drawing.Color.Maroon
        Me.GprBankBalance.Location = New System.Drawing.Point(19, 4)
        Me.GprBankBalance.Name = "GprBankBalance"
        Me.GprBankBalance.Size = New System.Drawing.Size(563, 362)
        Me.GprBankBalance.TabIndex = 179
        Me.GprBankBalance.TabStop = False
        Me.GprBankBalance.Text = "Disclosure of details of balances with banks"
        Me.GprBankBalance.Visible = False
        '
        'btnValidateDataPrintBankBalance
        '
        Me.btnValidateDataPrintBankBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataPrintBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataPrintBankBalance.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataPrintBankBalance.Location = New System.Drawing.Point(84, 43)
        Me.btnValidateDataPrintBankBalance.Name = "btnValidateDataPrintBankBalance"
        Me.btnValidateDataPrintBankBalance.Size = New System.Drawing.Size(100, 25)
        Me.btnValidateDataPrintBankBalance.TabIndex = 142
        Me.btnValidateDataPrintBankBalance.Text = "&Validate Data"
        Me.btnValidateDataPrintBankBalance.UseVisualStyleBackColor = True
        '
        'btnPreviewPrintBankBalance
        '
        Me.btnPreviewPrintBankBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrintBankBalance.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrintBankBalance.Location = New System.Drawing.Point(189, 43)
        Me.btnPreviewPrintBankBalance.Name = "btnPreviewPrintBankBalance"
        Me.btnPreviewPrintBankBalance.Size = New System.Drawing.Size(100, 25)
        Me.btnPreviewPrintBankBalance.TabIndex = 62
        Me.btnPreviewPrintBankBalance.Text = "&Preview / Print"
        Me.btnPreviewPrintBankBalance.UseVisualStyleBackColor = True
        '
        'btnCloseBankBalance
        '
        Me.btnCloseBankBalance.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseBankBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseBankBalance.ForeColor = System.Drawing.Color.Black
        Me.btnCloseBankBalance.Location = New System.Drawing.Point(366, 43)
        Me.btnCloseBankBalance.Name = "btnCloseBankBalance"
        Me.btnCloseBankBalance.Size = New System.Drawing.Size(67, 25)
        Me.btnCloseBankBalance.TabIndex = 2
        Me.btnCloseBankBalance.Text = "&Close"
        Me.btnCloseBankBalance.UseVisualStyleBackColor = False
        '
        'btnSaveBankBalance
        '
        Me.btnSaveBankBalance.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBankBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveBankBalance.ForeColor = System.Drawing.Color.Black
        Me.btnSaveBankBalance.Location = New System.Drawing.Point(24, 43)
        Me.btnSaveBankBalance.Name = "btnSaveBankBalance"
        Me.btnSaveBankBalance.Size = New System.Drawing.Size(55, 25)
        Me.btnSaveBankBalance.TabIndex = 1
        Me.btnSaveBankBalance.Text = "&Save"
        Me.btnSaveBankBalance.UseVisualStyleBackColor = False
        '
        'sprBankBalance
        '
        Me.sprBankBalance.About = "3.0.2004.2005"
        Me.sprBankBalance.AccessibleDescription = "sprBankBalance, Sheet1, Row 0, Column 0, "
        Me.sprBankBalance.BackColor = System.Drawing.SystemColors.Control
        Me.sprBankBalance.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprBankBalance.EditModeReplace = True
        Me.sprBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBankBalance.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprBankBalance.Location = New System.Drawing.Point(24, 77)
        Me.sprBankBalance.Name = "sprBankBalance"
        Me.sprBankBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprBankBalance.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBankBalance_Sheet1})
        Me.sprBankBalance.Size = New System.Drawing.Size(517, 269)
        Me.sprBankBalance.TabIndex = 140
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprBankBalance.TextTipAppearance = TipAppearance1
        Me.sprBankBalance.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(134, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Delete Row"
        '
        'sprBankBalance_Sheet1
        '
        Me.sprBankBalance_Sheet1.Reset()
        Me.sprBankBalance_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprBankBalance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBankBalance_Sheet1.ColumnCount = 3
        Me.sprBankBalance_Sheet1.RowCount = 9
        Me.sprBankBalance_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprBankBalance_Sheet1.Cells.Get(0, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(0, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(0, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(1, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(1, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(1, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(2, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(2, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(2, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(3, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(3, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(3, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(4, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(4, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(4, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(5, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(5, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(5, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(6, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(6, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(6, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(7, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(7, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(7, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Cells.Get(8, 0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(8, 1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Cells.Get(8, 2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Name of bank"
        Me.sprBankBalance_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Account number of bank"
        Me.sprBankBalance_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Closing balance held in bank"
        Me.sprBankBalance_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBankBalance_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBankBalance_Sheet1.ColumnHeader.Rows.Get(0).Height = 40.0!
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprBankBalance_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprBankBalance_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprBankBalance_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.sprBankBalance_Sheet1.Columns.Get(0).Label = "Name of bank"
        Me.sprBankBalance_Sheet1.Columns.Get(0).Tag = "NameOfBank"
        Me.sprBankBalance_Sheet1.Columns.Get(0).Width = 154.0!
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprBankBalance_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprBankBalance_Sheet1.Columns.Get(1).Label = "Account number of bank"
        Me.sprBankBalance_Sheet1.Columns.Get(1).Tag = "AccountNumberOfBank"
        Me.sprBankBalance_Sheet1.Columns.Get(1).Width = 149.0!
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprBankBalance_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprBankBalance_Sheet1.Columns.Get(2).Label = "Closing balance held in bank"
        Me.sprBankBalance_Sheet1.Columns.Get(2).Tag = "ClosingBalanceHeldInBank"
        Me.sprBankBalance_Sheet1.Columns.Get(2).Width = 174.0!
        Me.sprBankBalance_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprBankBalance_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBankBalance_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprBankBalance_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprBankBalance_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprBankBalance_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprBankBalance_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprBankBalance_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        ' R1C1 reference style settings must be specified after VisualStyles setting
        Me.sprBankBalance_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblFY8
        '
        Me.lblFY8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY8.Location = New System.Drawing.Point(132, 16)
        Me.lblFY8.Name = "lblFY8"
        Me.lblFY8.Size = New System.Drawing.Size(172, 21)
        Me.lblFY8.TabIndex = 4
        Me.lblFY8.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Financial Year"
        Me.Label10.Visible = False
        '
        'btnDeleteBankBalance
        '
        Me.btnDeleteBankBalance.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBankBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBankBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBankBalance.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteBankBalance.Location = New System.Drawing.Point(294, 43)
        Me.btnDeleteBankBalance.Name = "btnDeleteBankBalance"
        Me.btnDeleteBankBalance.Size = New System.Drawing.Size(67, 25)
        Me.btnDeleteBankBalance.TabIndex = 141
        Me.btnDeleteBankBalance.Text = "&Delete"
        Me.btnDeleteBankBalance.UseVisualStyleBackColor = False
        '
        'GrpTradeReceivables
        '
        Me.GrpTradeReceivables.Controls.Add(Me.btnValidateDataPrintTradeReceivables)
        Me.GrpTradeReceivables.Controls.Add(Me.Label2)
        Me.GrpTradeReceivables.Controls.Add(Me.SprTradeReceivables)
        Me.GrpTradeReceivables.Controls.Add(Me.btnPreviewPrintTradeReceivables)
        Me.GrpTradeReceivables.Controls.Add(Me.lblFY7)
        Me.GrpTradeReceivables.Controls.Add(Me.btnCloseTradeReceivables)
        Me.GrpTradeReceivables.Controls.Add(Me.btnSaveTradeReceivables)
        Me.GrpTradeReceivables.Controls.Add(Me.btnDeleteTradeReceivables)
        Me.GrpTradeReceivables.Controls.Add(Me.Label5)
        Me.GrpTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpTradeReceivables.ForeColor = System.Drawing.Color.Maroon
        Me.GrpTradeReceivables.Location = New System.Drawing.Point(12, 52)
        Me.GrpTradeReceivables.Name = "GrpTradeReceivables"
        Me.GrpTradeReceivables.Size = New System.Drawing.Size(973, 308)
        Me.GrpTradeReceivables.TabIndex = 180
        Me.GrpTradeReceivables.TabStop = False
        Me.GrpTradeReceivables.Text = "Subclassification of trade receivables"
        Me.GrpTradeReceivables.Visible = False
        '
        'btnValidateDataPrintTradeReceivables
        '
        Me.btnValidateDataPrintTradeReceivables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataPrintTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataPrintTradeReceivables.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataPrintTradeReceivables.Location = New System.Drawing.Point(87, 47)
        Me.btnValidateDataPrintTradeReceivables.Name = "btnValidateDataPrintTradeReceivables"
        Me.btnValidateDataPrintTradeReceivables.Size = New System.Drawing.Size(100, 25)
        Me.btnValidateDataPrintTradeReceivables.TabIndex = 145
        Me.btnValidateDataPrintTradeReceivables.Text = "&Validate Data"
        Me.btnValidateDataPrintTradeReceivables.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 287)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(291, 15)
        Me.Label2.TabIndex = 143
        Me.Label2.Text = "Note : The fields with * are Mandatory Fields"
        '
        'SprTradeReceivables
        '
        Me.SprTradeReceivables.About = "3.0.2004.2005"
        Me.SprTradeReceivables.AccessibleDescription = "SprTradeReceivables, Sheet1, Row 0, Column 0, ClassificationOfAssetsBasedOnSecuri" & _
    "tyMember"
        Me.SprTradeReceivables.BackColor = System.Drawing.SystemColors.Control
        Me.SprTradeReceivables.EditModeReplace = True
        Me.SprTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables.Location = New System.Drawing.Point(6, 80)
        Me.SprTradeReceivables.Name = "SprTradeReceivables"
        Me.SprTradeReceivables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprTradeReceivables.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprTradeReceivables_Sheet1})
        Me.SprTradeReceivables.Size = New System.Drawing.Size(960, 201)
        Me.SprTradeReceivables.TabIndex = 139
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprTradeReceivables.TextTipAppearance = TipAppearance2
        Me.SprTradeReceivables.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Asneeded
        '
        'SprTradeReceivables_Sheet1
        '
        Me.SprTradeReceivables_Sheet1.Reset()
        Me.SprTradeReceivables_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.SprTradeReceivables_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprTradeReceivables_Sheet1.ColumnCount = 12
        Me.SprTradeReceivables_Sheet1.RowCount = 4
        Me.SprTradeReceivables_Sheet1.RowHeader.ColumnCount = 0
        Me.SprTradeReceivables_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 0).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 0).Value = "ClassificationOfAssetsBasedOnSecurityMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 1).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 2).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 3).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 4).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 5).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 6).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 7).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 8).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 9).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 10).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).Formula = "R[1]C+R[2]C+R[3]C"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).Locked = True
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).TabStop = False
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(0, 11).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 0).Value = "          SecuredConsideredGoodMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 1).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 2).Tag = "AllowanceForBadAndDoubtfulDebts"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 3).Formula = "RC[-2]-RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 3).Tag = "TradeReceivables"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 3).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 4).Tag = "TradeReceivablesDueByDirectors"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 5).Tag = "TradeReceivablesDueByOtherOfficers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 6).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 6).Tag = "TradeReceivablesDueByOthers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 7).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 7).Tag = "TradeReceivablesDueByDirectorsOtherOfficersOrOthers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 7).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 8).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 8).Tag = "TradeReceivablesDueByFirmsInWhichAnyDirectorIsPartner"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 9).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 9).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 10).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 10).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 11).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 11).Tag = "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"
        Me.SprTradeReceivables_Sheet1.Cells.Get(1, 11).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 0).Value = "          UnsecuredConsideredGoodMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 1).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 2).Tag = "AllowanceForBadAndDoubtfulDebts"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 3).Formula = "RC[-2]-RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 3).Tag = "TradeReceivables"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 3).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 4).Tag = "TradeReceivablesDueByDirectors"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 5).Tag = "TradeReceivablesDueByOtherOfficers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 6).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 6).Tag = "TradeReceivablesDueByOthers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 7).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 7).Tag = "TradeReceivablesDueByDirectorsOtherOfficersOrOthers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 7).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 8).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 8).Tag = "TradeReceivablesDueByFirmsInWhichAnyDirectorIsPartner"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 9).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 9).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 10).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 10).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 11).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 11).Tag = "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"
        Me.SprTradeReceivables_Sheet1.Cells.Get(2, 11).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 0).Value = "          DoubtfulMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 1).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 2).Tag = "AllowanceForBadAndDoubtfulDebts"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 3).Formula = "RC[-2]-RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 3).Tag = "TradeReceivables"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 3).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 4).Tag = "TradeReceivablesDueByDirectors"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 5).Tag = "TradeReceivablesDueByOtherOfficers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 6).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 6).Tag = "TradeReceivablesDueByOthers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 7).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 7).Tag = "TradeReceivablesDueByDirectorsOtherOfficersOrOthers"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 7).Value = 0
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 8).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 8).Tag = "TradeReceivablesDueByFirmsInWhichAnyDirectorIsPartner"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 9).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 9).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 10).BackColor = System.Drawing.Color.White
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 10).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsMember"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 11).Formula = "RC[-3]+RC[-2]+RC[-1]"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 11).Tag = "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"
        Me.SprTradeReceivables_Sheet1.Cells.Get(3, 11).Value = 0
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Subclassification of trade receivables"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Trade receivables, gross *"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Allowance for bad and doubtful debts *"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total trade receivables *"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Trade receivables due by directors *"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Trade receivables due by other officers *"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Trade receivables due by others"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Total trade receivables due by directors, other officers or others"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Trade receivables due by firms in which any director is partner"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Trade receivables due by private companies in which any director is director"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Trade receivables due by private companies in which any director is member"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Total trade receivables due by firms or companies in which any director is partne" & _
    "r or director *"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprTradeReceivables_Sheet1.ColumnHeader.Rows.Get(0).Height = 80.0!
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType4.MaxLength = 2147483647
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).CellType = TextCellType4
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).Label = "Subclassification of trade receivables"
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).Locked = True
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).TabStop = False
        Me.SprTradeReceivables_Sheet1.Columns.Get(0).Width = 298.0!
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.SprTradeReceivables_Sheet1.Columns.Get(1).Label = "Trade receivables, gross *"
        Me.SprTradeReceivables_Sheet1.Columns.Get(1).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Columns.Get(1).Width = 77.0!
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.SprTradeReceivables_Sheet1.Columns.Get(2).Label = "Allowance for bad and doubtful debts *"
        Me.SprTradeReceivables_Sheet1.Columns.Get(2).Tag = "AllowanceForBadAndDoubtfulDebts"
        Me.SprTradeReceivables_Sheet1.Columns.Get(2).Width = 88.0!
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.SprTradeReceivables_Sheet1.Columns.Get(3).Label = "Total trade receivables *"
        Me.SprTradeReceivables_Sheet1.Columns.Get(3).Locked = True
        Me.SprTradeReceivables_Sheet1.Columns.Get(3).TabStop = False
        Me.SprTradeReceivables_Sheet1.Columns.Get(3).Tag = "TradeReceivables"
        Me.SprTradeReceivables_Sheet1.Columns.Get(3).Width = 74.0!
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.SprTradeReceivables_Sheet1.Columns.Get(4).Label = "Trade receivables due by directors *"
        Me.SprTradeReceivables_Sheet1.Columns.Get(4).Tag = "TradeReceivablesDueByDirectors"
        Me.SprTradeReceivables_Sheet1.Columns.Get(4).Width = 80.0!
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.SprTradeReceivables_Sheet1.Columns.Get(5).Label = "Trade receivables due by other officers *"
        Me.SprTradeReceivables_Sheet1.Columns.Get(5).Tag = "TradeReceivablesDueByOtherOfficers"
        Me.SprTradeReceivables_Sheet1.Columns.Get(5).Width = 81.0!
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.SprTradeReceivables_Sheet1.Columns.Get(6).Label = "Trade receivables due by others"
        Me.SprTradeReceivables_Sheet1.Columns.Get(6).Tag = "TradeReceivablesDueByOthers"
        Me.SprTradeReceivables_Sheet1.Columns.Get(6).Width = 76.0!
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(7).CellType = NumberCellType7
        Me.SprTradeReceivables_Sheet1.Columns.Get(7).Label = "Total trade receivables due by directors, other officers or others"
        Me.SprTradeReceivables_Sheet1.Columns.Get(7).Locked = True
        Me.SprTradeReceivables_Sheet1.Columns.Get(7).TabStop = False
        Me.SprTradeReceivables_Sheet1.Columns.Get(7).Tag = "TradeReceivablesDueByDirectorsOtherOfficersOrOthers"
        Me.SprTradeReceivables_Sheet1.Columns.Get(7).Width = 94.0!
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(8).CellType = NumberCellType8
        Me.SprTradeReceivables_Sheet1.Columns.Get(8).Label = "Trade receivables due by firms in which any director is partner"
        Me.SprTradeReceivables_Sheet1.Columns.Get(8).Tag = "TradeReceivablesDueByFirmsInWhichAnyDirectorIsPartner"
        Me.SprTradeReceivables_Sheet1.Columns.Get(8).Width = 89.0!
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(9).CellType = NumberCellType9
        Me.SprTradeReceivables_Sheet1.Columns.Get(9).Label = "Trade receivables due by private companies in which any director is director"
        Me.SprTradeReceivables_Sheet1.Columns.Get(9).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector"
        Me.SprTradeReceivables_Sheet1.Columns.Get(9).Width = 116.0!
        NumberCellType10.MaximumValue = 99999999999999.0R
        NumberCellType10.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(10).CellType = NumberCellType10
        Me.SprTradeReceivables_Sheet1.Columns.Get(10).Label = "Trade receivables due by private companies in which any director is member"
        Me.SprTradeReceivables_Sheet1.Columns.Get(10).Tag = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsMember"
        Me.SprTradeReceivables_Sheet1.Columns.Get(10).Width = 120.0!
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.SprTradeReceivables_Sheet1.Columns.Get(11).CellType = NumberCellType11
        Me.SprTradeReceivables_Sheet1.Columns.Get(11).Label = "Total trade receivables due by firms or companies in which any director is partner " & _
    "or director *"
        Me.SprTradeReceivables_Sheet1.Columns.Get(11).Locked = True
        Me.SprTradeReceivables_Sheet1.Columns.Get(11).TabStop = False
        Me.SprTradeReceivables_Sheet1.Columns.Get(11).Tag = "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"
        Me.SprTradeReceivables_Sheet1.Columns.Get(11).Width = 111.0!
        Me.SprTradeReceivables_Sheet1.FrozenColumnCount = 1
        Me.SprTradeReceivables_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprTradeReceivables_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprTradeReceivables_Sheet1.Rows.Get(0).Height = 25.0!
        Me.SprTradeReceivables_Sheet1.Rows.Get(1).Height = 25.0!
        Me.SprTradeReceivables_Sheet1.Rows.Get(1).Tag = "TradeReceivablesGross"
        Me.SprTradeReceivables_Sheet1.Rows.Get(2).Height = 25.0!
        Me.SprTradeReceivables_Sheet1.Rows.Get(2).Tag = "AllowanceForBadAndDoubtfulDebts"
        Me.SprTradeReceivables_Sheet1.Rows.Get(3).Height = 25.0!
        Me.SprTradeReceivables_Sheet1.Rows.Get(3).Tag = "TradeReceivables"
        Me.SprTradeReceivables_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprTradeReceivables_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprTradeReceivables_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        ' R1C1 reference style settings must be specified after VisualStyles setting
        Me.SprTradeReceivables_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnPreviewPrintTradeReceivables
        '
        Me.btnPreviewPrintTradeReceivables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintTradeReceivables.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrintTradeReceivables.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrintTradeReceivables.Location = New System.Drawing.Point(190, 47)
        Me.btnPreviewPrintTradeReceivables.Name = "btnPreviewPrintTradeReceivables"
        Me.btnPreviewPrintTradeReceivables.Size = New System.Drawing.Size(100, 25)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
