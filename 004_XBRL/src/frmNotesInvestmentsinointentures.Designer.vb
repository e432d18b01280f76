<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotesInvestmentsinointentures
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
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.sprInvestmentsInJoint = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprInvestmentsInJoint_sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblJointVenturesYetToCommence = New System.Windows.Forms.Label()
        Me.sprJointVenturesYetToCommence = New FarPoint.Win.Spread.FpSpread()
        Me.sprJointVenturesYetToCommence_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblJointVenturesLiquidated = New System.Windows.Forms.Label()
        Me.sprJointVenturesLiquidated = New FarPoint.Win.Spread.FpSpread()
        Me.sprJointVenturesLiquidated_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprInvestmentsInJoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprInvestmentsInJoint_sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJointVenturesYetToCommence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJointVenturesYetToCommence_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJointVenturesLiquidated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprJointVenturesLiquidated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[202500] Notes - Financial reporting of interests in joint ventures"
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
        'sprInvestmentsInJoint
        '
        Me.sprInvestmentsInJoint.About = "3.0.2004.2005"
        Me.sprInvestmentsInJoint.AccessibleDescription = "sprInvestmentsInJoint, Sheet1, Row 0, Column 0, "
        Me.sprInvestmentsInJoint.BackColor = System.Drawing.SystemColors.Control
        Me.sprInvestmentsInJoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInvestmentsInJoint.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprInvestmentsInJoint.EditModeReplace = True
        Me.sprInvestmentsInJoint.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprInvestmentsInJoint.Location = New System.Drawing.Point(3, 86)
        Me.sprInvestmentsInJoint.Name = "sprInvestmentsInJoint"
        Me.sprInvestmentsInJoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInvestmentsInJoint.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInvestmentsInJoint_sheet1})
        Me.sprInvestmentsInJoint.Size = New System.Drawing.Size(1008, 230)
        Me.sprInvestmentsInJoint.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInvestmentsInJoint.TextTipAppearance = TipAppearance1
        Me.sprInvestmentsInJoint.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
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
        'lblJointVenturesYetToCommence
        '
        Me.lblJointVenturesYetToCommence.AutoSize = True
        Me.lblJointVenturesYetToCommence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJointVenturesYetToCommence.Location = New System.Drawing.Point(3, 324)
        Me.lblJointVenturesYetToCommence.Name = "lblJointVenturesYetToCommence"
        Me.lblJointVenturesYetToCommence.Size = New System.Drawing.Size(300, 13)
        Me.lblJointVenturesYetToCommence.TabIndex = 201
        Me.lblJointVenturesYetToCommence.Text = "Details of joint ventures which are yet to commence operations"
        '
        'sprJointVenturesYetToCommence
        '
        Me.sprJointVenturesYetToCommence.About = "3.0.2004.2005"
        Me.sprJointVenturesYetToCommence.AccessibleDescription = "sprJointVenturesYetToCommence, Sheet1, Row 0, Column 0, "
        Me.sprJointVenturesYetToCommence.BackColor = System.Drawing.SystemColors.Control
        Me.sprJointVenturesYetToCommence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprJointVenturesYetToCommence.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprJointVenturesYetToCommence.EditModeReplace = True
        Me.sprJointVenturesYetToCommence.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprJointVenturesYetToCommence.Location = New System.Drawing.Point(3, 340)
        Me.sprJointVenturesYetToCommence.Name = "sprJointVenturesYetToCommence"
        Me.sprJointVenturesYetToCommence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprJointVenturesYetToCommence.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJointVenturesYetToCommence_Sheet1})
        Me.sprJointVenturesYetToCommence.Size = New System.Drawing.Size(1008, 150)
        Me.sprJointVenturesYetToCommence.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprJointVenturesYetToCommence.TextTipAppearance = TipAppearance2
        Me.sprJointVenturesYetToCommence.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'lblJointVenturesLiquidated
        '
        Me.lblJointVenturesLiquidated.AutoSize = True
        Me.lblJointVenturesLiquidated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJointVenturesLiquidated.Location = New System.Drawing.Point(3, 498)
        Me.lblJointVenturesLiquidated.Name = "lblJointVenturesLiquidated"
        Me.lblJointVenturesLiquidated.Size = New System.Drawing.Size(300, 13)
        Me.lblJointVenturesLiquidated.TabIndex = 202
        Me.lblJointVenturesLiquidated.Text = "Details of joint ventures liquidated or sold during year"
        '
        'sprJointVenturesLiquidated
        '
        Me.sprJointVenturesLiquidated.About = "3.0.2004.2005"
        Me.sprJointVenturesLiquidated.AccessibleDescription = "sprJointVenturesLiquidated, Sheet1, Row 0, Column 0, "
        Me.sprJointVenturesLiquidated.BackColor = System.Drawing.SystemColors.Control
        Me.sprJointVenturesLiquidated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprJointVenturesLiquidated.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprJointVenturesLiquidated.EditModeReplace = True
        Me.sprJointVenturesLiquidated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprJointVenturesLiquidated.Location = New System.Drawing.Point(3, 514)
        Me.sprJointVenturesLiquidated.Name = "sprJointVenturesLiquidated"
        Me.sprJointVenturesLiquidated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprJointVenturesLiquidated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprJointVenturesLiquidated_Sheet1})
        Me.sprJointVenturesLiquidated.Size = New System.Drawing.Size(1008, 150)
        Me.sprJointVenturesLiquidated.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprJointVenturesLiquidated.TextTipAppearance = TipAppearance3
        Me.sprJointVenturesLiquidated.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprInvestmentsInJoint_sheet1
        '
        Me.sprInvestmentsInJoint_sheet1.Reset()
        Me.sprInvestmentsInJoint_sheet1.SheetName = "Sheet1"
        Me.sprInvestmentsInJoint_sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInvestmentsInJoint_sheet1.ColumnCount = 18
        Me.sprInvestmentsInJoint_sheet1.RowCount = 10
        Me.sprInvestmentsInJoint_sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInvestmentsInJoint_sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInvestmentsInJoint_sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(0).Label = "Form of joint venture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(0).Tag = "FormOfJointVenture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(1).Label = "Description of interest in significant joint venture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(1).Tag = "DescriptionOfInterestInSignificantJointVenture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(2).Label = "Proportion of ownership interest in jointly controlled entity"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(2).Tag = "ProportionOfOwnershipInterestInJointlyControlledEntity"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(2).Width = 150.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(3).Label = "Number of shares held of joint venture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(3).Tag = "NumberOfSharesHeldOfJointVenture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(3).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(4).Label = "Amount of investment in joint venture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(4).Tag = "AmountOfInvestmentInJointVenture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(4).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(5).Label = "Name of jointly controlled entity"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(5).Tag = "NameOfJointlyControlledEntity"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(5).Width = 150.0!
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(6).Label = "Country of incorporation or residence of jointly controlled entity"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(6).Tag = "CountryOfIncorporationOrResidenceOfJointlyControlledEntity"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(6).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(7).Label = "CIN of joint venturer"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(7).Tag = "CINOfJointVenturer"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(7).Width = 150.0!
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(8).CellType = TextCellType9
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(8).Label = "PAN of joint venturer"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(8).Tag = "PANOfJointVenturer"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(8).Width = 150.0!
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(9).Label = "CIN of joint venturer whose reporting date is different"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(9).Tag = "CINOfJointVenturerWhoseReportingDateIsDifferent"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(9).Width = 150.0!
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(10).CellType = TextCellType11
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(10).Label = "PAN of joint venturer whose reporting date is different"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(10).Tag = "PANOfJointVenturerWhoseReportingDateIsDifferent"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(10).Width = 150.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(11).CellType = TextCellType12
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(11).Label = "Latest audited balance sheet date"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(11).Tag = "LatestAuditedBalanceSheetDate"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(11).Width = 150.0!
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(12).CellType = TextCellType13
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(12).Label = "Whether joint venture has been considered in consolidation"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(12).Tag = "WhetherJointVentureHasBeenConsideredInConsolidation"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(12).Width = 150.0!
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(13).CellType = TextCellType14
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(13).Label = "Reason why joint venture is not consolidated"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(13).Tag = "ReasonWhyJointVentureIsNotConsolidated"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(13).Width = 150.0!
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(14).CellType = TextCellType15
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(14).Label = "Net worth attributable to shareholding as per latest audited balance sheet joint venture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(14).Tag = "NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetJointVenture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(14).Width = 150.0!
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(15).CellType = TextCellType16
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(15).Label = "Profit loss for year joint venture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(15).Tag = "ProfitLossForYearJointVenture"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(15).Width = 150.0!
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(16).CellType = TextCellType17
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(16).Label = "Profit loss for year joint venture considered in consolidation"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(16).Tag = "ProfitLossForYearJointVentureConsideredInConsolidation"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(16).Width = 150.0!
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(17).CellType = TextCellType18
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(17).Label = "Profit loss for year joint venture not considered in consolidation"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(17).Tag = "ProfitLossForYearJointVentureNotConsideredInConsolidation"
        Me.sprInvestmentsInJoint_sheet1.Columns.Get(17).Width = 150.0!
        Me.sprInvestmentsInJoint_sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprJointVenturesYetToCommence_Sheet1
        '
        Me.sprJointVenturesYetToCommence_Sheet1.Reset()
        Me.sprJointVenturesYetToCommence_Sheet1.SheetName = "Sheet1"
        Me.sprJointVenturesYetToCommence_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJointVenturesYetToCommence_Sheet1.ColumnCount = 6
        Me.sprJointVenturesYetToCommence_Sheet1.RowCount = 4
        Me.sprJointVenturesYetToCommence_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJointVenturesYetToCommence_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprJointVenturesYetToCommence_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(0).Label = "Name of joint venture which is yet to commence operations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(0).Tag = "NameOfJointVentureWhichIsYetToCommenceOperations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of joint venture which is yet to commence operations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfJointVentureWhichIsYetToCommenceOperations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(2).Label = "CIN of joint venture which is yet to commence operations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(2).Tag = "CINOfJointVentureWhichIsYetToCommenceOperations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(3).CellType = TextCellType22
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(3).Label = "PAN of joint venture which is yet to commence operations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(3).Tag = "PANOfJointVentureWhichIsYetToCommenceOperations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(4).CellType = TextCellType23
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(4).Label = "Identification number of foreign joint venture which is yet to commence operations in country of incorporation or residence"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignJointVentureWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(5).CellType = TextCellType24
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence joint venture which is yet to commence operations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceJointVentureWhichIsYetToCommenceOperations"
        Me.sprJointVenturesYetToCommence_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprJointVenturesYetToCommence_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprJointVenturesLiquidated_Sheet1
        '
        Me.sprJointVenturesLiquidated_Sheet1.Reset()
        Me.sprJointVenturesLiquidated_Sheet1.SheetName = "Sheet1"
        Me.sprJointVenturesLiquidated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprJointVenturesLiquidated_Sheet1.ColumnCount = 6
        Me.sprJointVenturesLiquidated_Sheet1.RowCount = 4
        Me.sprJointVenturesLiquidated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprJointVenturesLiquidated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprJointVenturesLiquidated_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(0).CellType = TextCellType25
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(0).Label = "Name of joint venture liquidated or sold during year"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(0).Tag = "NameOfJointVentureLiquidatedOrSoldDuringYear"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(1).CellType = TextCellType26
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of joint venture liquidated or sold during year"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfJointVentureLiquidatedOrSoldDuringYear"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(2).CellType = TextCellType27
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(2).Label = "CIN of joint venture liquidated or sold during year"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(2).Tag = "CINOfJointVentureLiquidatedOrSoldDuringYear"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(3).CellType = TextCellType28
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(3).Label = "PAN of joint venture liquidated or sold during year"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(3).Tag = "PANOfJointVentureLiquidatedOrSoldDuringYear"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(4).CellType = TextCellType29
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(4).Label = "Identification number of foreign joint venture liquidated or sold during year in country of incorporation or residence"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignJointVentureLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType30.Multiline = True
        TextCellType30.WordWrap = True
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(5).CellType = TextCellType30
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence foreign joint venture liquidated or sold during year"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignJointVentureLiquidatedOrSoldDuringYear"
        Me.sprJointVenturesLiquidated_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprJointVenturesLiquidated_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmNotesInvestmentsinointentures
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
        Me.Controls.Add(Me.lblFormName)
        Me.Controls.Add(Me.sprInvestmentsInJoint)
        Me.Controls.Add(Me.lblJointVenturesYetToCommence)
        Me.Controls.Add(Me.sprJointVenturesYetToCommence)
        Me.Controls.Add(Me.lblJointVenturesLiquidated)
        Me.Controls.Add(Me.sprJointVenturesLiquidated)
        Me.Name = "frmNotesInvestmentsinointentures"
        Me.Tag = "15"
        Me.Text = "[202500] Notes - Financial reporting of interests in joint ventures"
        CType(Me.sprInvestmentsInJoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprInvestmentsInJoint_sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJointVenturesYetToCommence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJointVenturesYetToCommence_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJointVenturesLiquidated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprJointVenturesLiquidated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sprInvestmentsInJoint As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInvestmentsInJoint_sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblJointVenturesYetToCommence As System.Windows.Forms.Label
    Friend WithEvents sprJointVenturesYetToCommence As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprJointVenturesYetToCommence_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblJointVenturesLiquidated As System.Windows.Forms.Label
    Friend WithEvents sprJointVenturesLiquidated As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprJointVenturesLiquidated_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
