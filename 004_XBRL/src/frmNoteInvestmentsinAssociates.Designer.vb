<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteInvestmentsinAssociates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblInvestment = New System.Windows.Forms.Label()
        Me.cboInvestment = New System.Windows.Forms.ComboBox()
        Me.sprInvestmentsInAssoc = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprInvestmentsInAssoc_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblAssociatesYetToCommence = New System.Windows.Forms.Label()
        Me.sprAssociatesYetToCommence = New FarPoint.Win.Spread.FpSpread()
        Me.sprAssociatesYetToCommence_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblAssociatesLiquidated = New System.Windows.Forms.Label()
        Me.sprAssociatesLiquidated = New FarPoint.Win.Spread.FpSpread()
        Me.sprAssociatesLiquidated_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprInvestmentsInAssoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprInvestmentsInAssoc_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssociatesYetToCommence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssociatesYetToCommence_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssociatesLiquidated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssociatesLiquidated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[202400] Notes - Investments in associates"
        Me.lblFormName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 22)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 22)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 91
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 22)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 69
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 22)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 126
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(0, 50)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1024, 17)
        Me.lblFillFrom.TabIndex = 90
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(333, 66)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(350, 17)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'lblInvestment
        '
        Me.lblInvestment.AutoSize = True
        Me.lblInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvestment.Location = New System.Drawing.Point(338, 27)
        Me.lblInvestment.Name = "lblInvestment"
        Me.lblInvestment.Size = New System.Drawing.Size(220, 13)
        Me.lblInvestment.TabIndex = 175
        Me.lblInvestment.Text = "Whether company has invested in associates"
        '
        'cboInvestment
        '
        Me.cboInvestment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInvestment.FormattingEnabled = True
        Me.cboInvestment.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboInvestment.Location = New System.Drawing.Point(628, 23)
        Me.cboInvestment.Name = "cboInvestment"
        Me.cboInvestment.Size = New System.Drawing.Size(80, 21)
        Me.cboInvestment.TabIndex = 176
        '
        'sprInvestmentsInAssoc
        '
        Me.sprInvestmentsInAssoc.About = "3.0.2004.2005"
        Me.sprInvestmentsInAssoc.AccessibleDescription = "sprInvestmentsInAssoc, Sheet1, Row 0, Column 0, "
        Me.sprInvestmentsInAssoc.BackColor = System.Drawing.SystemColors.Control
        Me.sprInvestmentsInAssoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInvestmentsInAssoc.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprInvestmentsInAssoc.EditModeReplace = True
        Me.sprInvestmentsInAssoc.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestmentsInAssoc.Location = New System.Drawing.Point(3, 86)
        Me.sprInvestmentsInAssoc.Name = "sprInvestmentsInAssoc"
        Me.sprInvestmentsInAssoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestmentsInAssoc.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestmentsInAssoc_Sheet1})
        Me.sprInvestmentsInAssoc.Size = New System.Drawing.Size(1008, 230)
        Me.sprInvestmentsInAssoc.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestmentsInAssoc.TextTipAppearance = TipAppearance1
        Me.sprInvestmentsInAssoc.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDisclosureToolStripMenuItem, Me.DeleteRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 48)
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'lblAssociatesYetToCommence
        '
        Me.lblAssociatesYetToCommence.AutoSize = True
        Me.lblAssociatesYetToCommence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssociatesYetToCommence.Location = New System.Drawing.Point(3, 324)
        Me.lblAssociatesYetToCommence.Name = "lblAssociatesYetToCommence"
        Me.lblAssociatesYetToCommence.Size = New System.Drawing.Size(300, 13)
        Me.lblAssociatesYetToCommence.TabIndex = 201
        Me.lblAssociatesYetToCommence.Text = "Details of associates which are yet to commence operations"
        '
        'sprAssociatesYetToCommence
        '
        Me.sprAssociatesYetToCommence.About = "3.0.2004.2005"
        Me.sprAssociatesYetToCommence.AccessibleDescription = "sprAssociatesYetToCommence, Sheet1, Row 0, Column 0, "
        Me.sprAssociatesYetToCommence.BackColor = System.Drawing.SystemColors.Control
        Me.sprAssociatesYetToCommence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssociatesYetToCommence.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAssociatesYetToCommence.EditModeReplace = True
        Me.sprAssociatesYetToCommence.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssociatesYetToCommence.Location = New System.Drawing.Point(3, 340)
        Me.sprAssociatesYetToCommence.Name = "sprAssociatesYetToCommence"
        Me.sprAssociatesYetToCommence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssociatesYetToCommence.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssociatesYetToCommence_Sheet1})
        Me.sprAssociatesYetToCommence.Size = New System.Drawing.Size(1008, 150)
        Me.sprAssociatesYetToCommence.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssociatesYetToCommence.TextTipAppearance = TipAppearance2
        Me.sprAssociatesYetToCommence.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'lblAssociatesLiquidated
        '
        Me.lblAssociatesLiquidated.AutoSize = True
        Me.lblAssociatesLiquidated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssociatesLiquidated.Location = New System.Drawing.Point(3, 498)
        Me.lblAssociatesLiquidated.Name = "lblAssociatesLiquidated"
        Me.lblAssociatesLiquidated.Size = New System.Drawing.Size(300, 13)
        Me.lblAssociatesLiquidated.TabIndex = 202
        Me.lblAssociatesLiquidated.Text = "Details of associates liquidated or sold during year"
        '
        'sprAssociatesLiquidated
        '
        Me.sprAssociatesLiquidated.About = "3.0.2004.2005"
        Me.sprAssociatesLiquidated.AccessibleDescription = "sprAssociatesLiquidated, Sheet1, Row 0, Column 0, "
        Me.sprAssociatesLiquidated.BackColor = System.Drawing.SystemColors.Control
        Me.sprAssociatesLiquidated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssociatesLiquidated.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAssociatesLiquidated.EditModeReplace = True
        Me.sprAssociatesLiquidated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssociatesLiquidated.Location = New System.Drawing.Point(3, 514)
        Me.sprAssociatesLiquidated.Name = "sprAssociatesLiquidated"
        Me.sprAssociatesLiquidated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssociatesLiquidated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssociatesLiquidated_Sheet1})
        Me.sprAssociatesLiquidated.Size = New System.Drawing.Size(1008, 150)
        Me.sprAssociatesLiquidated.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssociatesLiquidated.TextTipAppearance = TipAppearance3
        Me.sprAssociatesLiquidated.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprInvestmentsInAssoc_Sheet1
        '
        Me.sprInvestmentsInAssoc_Sheet1.Reset()
        Me.sprInvestmentsInAssoc_Sheet1.SheetName = "Sheet1"
        Me.sprInvestmentsInAssoc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestmentsInAssoc_Sheet1.ColumnCount = 31
        Me.sprInvestmentsInAssoc_Sheet1.RowCount = 10
        Me.sprInvestmentsInAssoc_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInvestmentsInAssoc_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestmentsInAssoc_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(0).Label = "Method of accounting used"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(0).Tag = "MethodOfAccountingUsed"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(1).Label = "Name of associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(1).Tag = "NameOfAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(2).Label = "Country of incorporation or residence associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(2).Tag = "CountryOfIncorporationOrResidenceAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(3).Label = "CIN of associate entity"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(3).Tag = "CINOfAssociateEntity"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(4).Label = "PAN of associate entity"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(4).Tag = "PANOfAssociateEntity"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(5).Label = "Name of associate for which reporting date is different"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(5).Tag = "NameOfAssociateForWhichReportingDateIsDifferent"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(5).Width = 150.0!
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(6).Label = "CIN of associate entity whose reporting date is different"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(6).Tag = "CINOfAssociateEntityWhoseReportingDateIsDifferent"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(6).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(7).Label = "PAN of associate entity whose reporting date is different"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(7).Tag = "PANOfAssociateEntityWhoseReportingDateIsDifferent"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(7).Width = 150.0!
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(8).CellType = TextCellType9
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(8).Label = "Latest audited balance sheet date"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(8).Tag = "LatestAuditedBalanceSheetDate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(8).Width = 150.0!
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(9).Label = "Whether associate has been considered in consolidation"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(9).Tag = "WhetherAssociateHasBeenConsideredInConsolidation"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(9).Width = 150.0!
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(10).CellType = TextCellType11
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(10).Label = "Reason why associate is not consolidated"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(10).Tag = "ReasonWhyAssociateIsNotConsolidated"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(10).Width = 150.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(11).CellType = TextCellType12
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(11).Label = "Description of associates"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(11).Tag = "DescriptionOfAssociates"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(11).Width = 150.0!
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(12).CellType = TextCellType13
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(12).Label = "Description of proportion of ownership interest"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(12).Tag = "DescriptionOfProportionOfOwnershipInterest"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(12).Width = 150.0!
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(13).CellType = TextCellType14
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(13).Label = "Description of proportion of voting power"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(13).Tag = "DescriptionOfProportionOfVotingPower"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(13).Width = 150.0!
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(14).CellType = TextCellType15
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(14).Label = "Amount of investment in associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(14).Tag = "AmountOfInvestmentInAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(14).Width = 150.0!
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(15).CellType = TextCellType16
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(15).Label = "Number of shares held of associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(15).Tag = "NumberOfSharesHeldOfAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(15).Width = 150.0!
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(16).CellType = TextCellType17
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(16).Label = "End of reporting period of financial statements of associates if end of reporting period is different from entitys end of reporting period"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(16).Tag = "EndOfReportingPeriodOfFinancialStatementsOfAssociatesIfEndOfReportingPeriodIsDifferentFromEntitysEndOfReportingPeriod"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(16).Width = 150.0!
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(17).CellType = TextCellType18
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(17).Label = "Description how there is significant influence in associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(17).Tag = "DescriptionHowThereIsSignificantInfluenceInAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(17).Width = 150.0!
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(18).CellType = TextCellType19
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(18).Label = "Net worth attributable to shareholding as per latest audited balance sheet associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(18).Tag = "NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(18).Width = 150.0!
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(19).CellType = TextCellType20
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(19).Label = "Profit loss for year associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(19).Tag = "ProfitLossForYearAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(19).Width = 150.0!
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(20).CellType = TextCellType21
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(20).Label = "Profit loss for year associate considered in consolidation"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(20).Tag = "ProfitLossForYearAssociateConsideredInConsolidation"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(20).Width = 150.0!
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(21).CellType = TextCellType22
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(21).Label = "Profit loss for year associate not considered in consolidation"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(21).Tag = "ProfitLossForYearAssociateNotConsideredInConsolidation"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(21).Width = 150.0!
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(22).CellType = TextCellType23
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(22).Label = "Description of fact different accounting policies used for associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(22).Tag = "DescriptionOfFactDifferentAccountingPoliciesUsedForAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(22).Width = 150.0!
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(23).CellType = TextCellType24
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(23).Label = "Description of differences in accounting policies used by associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(23).Tag = "DescriptionOfDifferencesInAccountingPoliciesUsedByAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(23).Width = 150.0!
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(24).CellType = TextCellType25
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(24).Label = "Description of fact that associate is not accounted for using equity method"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(24).Tag = "DescriptionOfFactThatAssociateIsNotAccountedForUsingEquityMethod"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(24).Width = 150.0!
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(25).CellType = TextCellType26
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(25).Label = "Goodwill or capital reserve included in carrying amount of investment in associate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(25).Tag = "GoodwillOrCapitalReserveIncludedInCarryingAmountOfInvestmentInAssociate"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(25).Width = 150.0!
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(26).CellType = TextCellType27
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(26).Label = "Share of contingent liabilities of associates incurred jointly with other investors"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(26).Tag = "ShareOfContingentLiabilitiesOfAssociatesIncurredJointlyWithOtherInvestors"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(26).Width = 150.0!
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(27).CellType = TextCellType28
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(27).Label = "Share of contingent liabilities in relation to capital commitments of associates incurred jointly with other investors"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(27).Tag = "ShareOfContingentLiabilitiesInRelationToCapitalCommitmentsOfAssociatesIncurredJointlyWithOtherInvestors"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(27).Width = 150.0!
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(28).CellType = TextCellType29
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(28).Label = "Contingent liabilities of associates for which entity is severally liable"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(28).Tag = "ContingentLiabilitiesOfAssociatesForWhichEntityIsSeverallyLiable"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(28).Width = 150.0!
        TextCellType30.Multiline = True
        TextCellType30.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(29).CellType = TextCellType30
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(29).Label = "Share of extraordinary items of associates"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(29).Tag = "ShareOfExtraordinaryItemsOfAssociates"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(29).Width = 150.0!
        TextCellType31.Multiline = True
        TextCellType31.WordWrap = True
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(30).CellType = TextCellType31
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(30).Label = "Share of prior period items of associates"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(30).Tag = "ShareOfPriorPeriodItemsOfAssociates"
        Me.sprInvestmentsInAssoc_Sheet1.Columns.Get(30).Width = 150.0!
        Me.sprInvestmentsInAssoc_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprAssociatesYetToCommence_Sheet1
        '
        Me.sprAssociatesYetToCommence_Sheet1.Reset()
        Me.sprAssociatesYetToCommence_Sheet1.SheetName = "Sheet1"
        Me.sprAssociatesYetToCommence_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssociatesYetToCommence_Sheet1.ColumnCount = 6
        Me.sprAssociatesYetToCommence_Sheet1.RowCount = 4
        Me.sprAssociatesYetToCommence_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprAssociatesYetToCommence_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssociatesYetToCommence_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType32.Multiline = True
        TextCellType32.WordWrap = True
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(0).CellType = TextCellType32
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(0).Label = "Name of associate which is yet to commence operations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(0).Tag = "NameOfAssociateWhichIsYetToCommenceOperations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType33.Multiline = True
        TextCellType33.WordWrap = True
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(1).CellType = TextCellType33
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of associate which is yet to commence operations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfAssociateWhichIsYetToCommenceOperations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType34.Multiline = True
        TextCellType34.WordWrap = True
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(2).CellType = TextCellType34
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(2).Label = "CIN of associate which is yet to commence operations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(2).Tag = "CINOfAssociateWhichIsYetToCommenceOperations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType35.Multiline = True
        TextCellType35.WordWrap = True
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(3).CellType = TextCellType35
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(3).Label = "PAN of associate which is yet to commence operations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(3).Tag = "PANOfAssociateWhichIsYetToCommenceOperations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType36.Multiline = True
        TextCellType36.WordWrap = True
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(4).CellType = TextCellType36
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(4).Label = "Identification number of foreign associate which is yet to commence operations in country of incorporation or residence"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignAssociateWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType37.Multiline = True
        TextCellType37.WordWrap = True
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(5).CellType = TextCellType37
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence associate which is yet to commence operations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceAssociateWhichIsYetToCommenceOperations"
        Me.sprAssociatesYetToCommence_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprAssociatesYetToCommence_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprAssociatesLiquidated_Sheet1
        '
        Me.sprAssociatesLiquidated_Sheet1.Reset()
        Me.sprAssociatesLiquidated_Sheet1.SheetName = "Sheet1"
        Me.sprAssociatesLiquidated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssociatesLiquidated_Sheet1.ColumnCount = 6
        Me.sprAssociatesLiquidated_Sheet1.RowCount = 4
        Me.sprAssociatesLiquidated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprAssociatesLiquidated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssociatesLiquidated_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType38.Multiline = True
        TextCellType38.WordWrap = True
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(0).CellType = TextCellType38
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(0).Label = "Name of associate liquidated or sold during year"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(0).Tag = "NameOfAssociateLiquidatedOrSoldDuringYear"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType39.Multiline = True
        TextCellType39.WordWrap = True
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(1).CellType = TextCellType39
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of associate liquidated or sold during year"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfAssociateLiquidatedOrSoldDuringYear"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType40.Multiline = True
        TextCellType40.WordWrap = True
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(2).CellType = TextCellType40
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(2).Label = "CIN of associate liquidated or sold during year"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(2).Tag = "CINOfAssociateLiquidatedOrSoldDuringYear"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType41.Multiline = True
        TextCellType41.WordWrap = True
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(3).CellType = TextCellType41
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(3).Label = "PAN of associate liquidated or sold during year"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(3).Tag = "PANOfAssociateLiquidatedOrSoldDuringYear"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType42.Multiline = True
        TextCellType42.WordWrap = True
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(4).CellType = TextCellType42
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(4).Label = "Identification number of foreign associate liquidated or sold during year in country of incorporation or residence"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignAssociateLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType43.Multiline = True
        TextCellType43.WordWrap = True
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(5).CellType = TextCellType43
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence foreign associate liquidated or sold during year"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignAssociateLiquidatedOrSoldDuringYear"
        Me.sprAssociatesLiquidated_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprAssociatesLiquidated_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmNoteInvestmentsinAssociates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cboInvestment)
        Me.Controls.Add(Me.lblInvestment)
        Me.Controls.Add(Me.lblFormName)
        Me.Controls.Add(Me.sprInvestmentsInAssoc)
        Me.Controls.Add(Me.lblAssociatesYetToCommence)
        Me.Controls.Add(Me.sprAssociatesYetToCommence)
        Me.Controls.Add(Me.lblAssociatesLiquidated)
        Me.Controls.Add(Me.sprAssociatesLiquidated)
        Me.Name = "frmNoteInvestmentsinAssociates"
        Me.Tag = "14"
        Me.Text = "[202400] Notes - Investments in associates"
        CType(Me.sprInvestmentsInAssoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprInvestmentsInAssoc_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssociatesYetToCommence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssociatesYetToCommence_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssociatesLiquidated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssociatesLiquidated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFormName As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents lblInvestment As System.Windows.Forms.Label
    Friend WithEvents cboInvestment As System.Windows.Forms.ComboBox
    Friend WithEvents sprInvestmentsInAssoc As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInvestmentsInAssoc_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAssociatesYetToCommence As System.Windows.Forms.Label
    Friend WithEvents sprAssociatesYetToCommence As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssociatesYetToCommence_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblAssociatesLiquidated As System.Windows.Forms.Label
    Friend WithEvents sprAssociatesLiquidated As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssociatesLiquidated_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
