<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteSubsidiaryInformation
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
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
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
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.sprSubsidiary = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprSubsidiary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSubsidiaryOthers = New System.Windows.Forms.Label()
        Me.sprSubsidiaryOthers = New FarPoint.Win.Spread.FpSpread()
        Me.sprSubsidiaryOthers_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSubsidiariesYetToCommence = New System.Windows.Forms.Label()
        Me.sprSubsidiariesYetToCommence = New FarPoint.Win.Spread.FpSpread()
        Me.sprSubsidiariesYetToCommence_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSubsidiariesLiquidated = New System.Windows.Forms.Label()
        Me.sprSubsidiariesLiquidated = New FarPoint.Win.Spread.FpSpread()
        Me.sprSubsidiariesLiquidated_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprSubsidiary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubsidiaryOthers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubsidiaryOthers_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubsidiariesYetToCommence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubsidiariesYetToCommence_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubsidiariesLiquidated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSubsidiariesLiquidated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[202800] Notes - Subsidiary information"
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
        'sprSubsidiary
        '
        Me.sprSubsidiary.About = "3.0.2004.2005"
        Me.sprSubsidiary.AccessibleDescription = "sprSubsidiary, Sheet1, Row 0, Column 0, "
        Me.sprSubsidiary.BackColor = System.Drawing.SystemColors.Control
        Me.sprSubsidiary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSubsidiary.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSubsidiary.EditModeReplace = True
        Me.sprSubsidiary.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSubsidiary.Location = New System.Drawing.Point(3, 86)
        Me.sprSubsidiary.Name = "sprSubsidiary"
        Me.sprSubsidiary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubsidiary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubsidiary_Sheet1})
        Me.sprSubsidiary.Size = New System.Drawing.Size(1008, 230)
        Me.sprSubsidiary.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubsidiary.TextTipAppearance = TipAppearance1
        Me.sprSubsidiary.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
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
        'lblSubsidiaryOthers
        '
        Me.lblSubsidiaryOthers.AutoSize = True
        Me.lblSubsidiaryOthers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsidiaryOthers.Location = New System.Drawing.Point(3, 324)
        Me.lblSubsidiaryOthers.Name = "lblSubsidiaryOthers"
        Me.lblSubsidiaryOthers.Size = New System.Drawing.Size(300, 13)
        Me.lblSubsidiaryOthers.TabIndex = 201
        Me.lblSubsidiaryOthers.Text = "Other information on subsidiaries"
        '
        'sprSubsidiaryOthers
        '
        Me.sprSubsidiaryOthers.About = "3.0.2004.2005"
        Me.sprSubsidiaryOthers.AccessibleDescription = "sprSubsidiaryOthers, Sheet1, Row 0, Column 0, "
        Me.sprSubsidiaryOthers.BackColor = System.Drawing.SystemColors.Control
        Me.sprSubsidiaryOthers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSubsidiaryOthers.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSubsidiaryOthers.EditModeReplace = True
        Me.sprSubsidiaryOthers.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSubsidiaryOthers.Location = New System.Drawing.Point(3, 340)
        Me.sprSubsidiaryOthers.Name = "sprSubsidiaryOthers"
        Me.sprSubsidiaryOthers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubsidiaryOthers.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubsidiaryOthers_Sheet1})
        Me.sprSubsidiaryOthers.Size = New System.Drawing.Size(1008, 90)
        Me.sprSubsidiaryOthers.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubsidiaryOthers.TextTipAppearance = TipAppearance2
        Me.sprSubsidiaryOthers.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'lblSubsidiariesYetToCommence
        '
        Me.lblSubsidiariesYetToCommence.AutoSize = True
        Me.lblSubsidiariesYetToCommence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsidiariesYetToCommence.Location = New System.Drawing.Point(3, 438)
        Me.lblSubsidiariesYetToCommence.Name = "lblSubsidiariesYetToCommence"
        Me.lblSubsidiariesYetToCommence.Size = New System.Drawing.Size(300, 13)
        Me.lblSubsidiariesYetToCommence.TabIndex = 202
        Me.lblSubsidiariesYetToCommence.Text = "Details of subsidiaries which are yet to commence operations"
        '
        'sprSubsidiariesYetToCommence
        '
        Me.sprSubsidiariesYetToCommence.About = "3.0.2004.2005"
        Me.sprSubsidiariesYetToCommence.AccessibleDescription = "sprSubsidiariesYetToCommence, Sheet1, Row 0, Column 0, "
        Me.sprSubsidiariesYetToCommence.BackColor = System.Drawing.SystemColors.Control
        Me.sprSubsidiariesYetToCommence.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSubsidiariesYetToCommence.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSubsidiariesYetToCommence.EditModeReplace = True
        Me.sprSubsidiariesYetToCommence.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSubsidiariesYetToCommence.Location = New System.Drawing.Point(3, 454)
        Me.sprSubsidiariesYetToCommence.Name = "sprSubsidiariesYetToCommence"
        Me.sprSubsidiariesYetToCommence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubsidiariesYetToCommence.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubsidiariesYetToCommence_Sheet1})
        Me.sprSubsidiariesYetToCommence.Size = New System.Drawing.Size(1008, 150)
        Me.sprSubsidiariesYetToCommence.TabIndex = 2
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubsidiariesYetToCommence.TextTipAppearance = TipAppearance3
        Me.sprSubsidiariesYetToCommence.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'lblSubsidiariesLiquidated
        '
        Me.lblSubsidiariesLiquidated.AutoSize = True
        Me.lblSubsidiariesLiquidated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsidiariesLiquidated.Location = New System.Drawing.Point(3, 612)
        Me.lblSubsidiariesLiquidated.Name = "lblSubsidiariesLiquidated"
        Me.lblSubsidiariesLiquidated.Size = New System.Drawing.Size(300, 13)
        Me.lblSubsidiariesLiquidated.TabIndex = 203
        Me.lblSubsidiariesLiquidated.Text = "Details of subsidiaries liquidated or sold during year"
        '
        'sprSubsidiariesLiquidated
        '
        Me.sprSubsidiariesLiquidated.About = "3.0.2004.2005"
        Me.sprSubsidiariesLiquidated.AccessibleDescription = "sprSubsidiariesLiquidated, Sheet1, Row 0, Column 0, "
        Me.sprSubsidiariesLiquidated.BackColor = System.Drawing.SystemColors.Control
        Me.sprSubsidiariesLiquidated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSubsidiariesLiquidated.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSubsidiariesLiquidated.EditModeReplace = True
        Me.sprSubsidiariesLiquidated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSubsidiariesLiquidated.Location = New System.Drawing.Point(3, 628)
        Me.sprSubsidiariesLiquidated.Name = "sprSubsidiariesLiquidated"
        Me.sprSubsidiariesLiquidated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubsidiariesLiquidated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubsidiariesLiquidated_Sheet1})
        Me.sprSubsidiariesLiquidated.Size = New System.Drawing.Size(1008, 150)
        Me.sprSubsidiariesLiquidated.TabIndex = 3
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubsidiariesLiquidated.TextTipAppearance = TipAppearance4
        Me.sprSubsidiariesLiquidated.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprSubsidiary_Sheet1
        '
        Me.sprSubsidiary_Sheet1.Reset()
        Me.sprSubsidiary_Sheet1.SheetName = "Sheet1"
        Me.sprSubsidiary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubsidiary_Sheet1.ColumnCount = 26
        Me.sprSubsidiary_Sheet1.RowCount = 10
        Me.sprSubsidiary_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSubsidiary_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubsidiary_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprSubsidiary_Sheet1.Columns.Get(0).Label = "Name of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(0).Tag = "NameOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSubsidiary_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Label = "CIN of subsidiary company"
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Tag = "CINOfSubsidiaryCompany"
        Me.sprSubsidiary_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprSubsidiary_Sheet1.Columns.Get(3).Label = "PAN of subsidiary company"
        Me.sprSubsidiary_Sheet1.Columns.Get(3).Tag = "PANOfSubsidiaryCompany"
        Me.sprSubsidiary_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprSubsidiary_Sheet1.Columns.Get(4).Label = "Identification number of foreign subsidiary in country of incorporation or residence"
        Me.sprSubsidiary_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignSubsidiaryInCountryOfIncorporationOrResidence"
        Me.sprSubsidiary_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprSubsidiary_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence subsidiary company"
        Me.sprSubsidiary_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceSubsidiaryCompany"
        Me.sprSubsidiary_Sheet1.Columns.Get(5).Width = 150.0!
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprSubsidiary_Sheet1.Columns.Get(6).Label = "Section under which company became subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(6).Tag = "SectionUnderWhichCompanyBecameSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(6).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprSubsidiary_Sheet1.Columns.Get(7).Label = "Whether subsidiary has filed balance sheet"
        Me.sprSubsidiary_Sheet1.Columns.Get(7).Tag = "WhetherSubsidiaryHasFiledBalanceSheet"
        Me.sprSubsidiary_Sheet1.Columns.Get(7).Width = 150.0!
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(8).CellType = TextCellType9
        Me.sprSubsidiary_Sheet1.Columns.Get(8).Label = "SRN of filing of balance sheet by subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(8).Tag = "SRNOfFilingOfBalanceSheetBySubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(8).Width = 150.0!
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprSubsidiary_Sheet1.Columns.Get(9).Label = "Reason if no filing has been made by subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(9).Tag = "ReasonIfNoFilingHasBeenMadeBySubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(9).Width = 150.0!
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(10).CellType = TextCellType11
        Me.sprSubsidiary_Sheet1.Columns.Get(10).Label = "Whether financial year of subsidiary different from financial year of holding company"
        Me.sprSubsidiary_Sheet1.Columns.Get(10).Tag = "WhetherFinancialYearOfSubsidiaryDifferentFromFinancialYearOfHoldingCompany"
        Me.sprSubsidiary_Sheet1.Columns.Get(10).Width = 150.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(11).CellType = TextCellType12
        Me.sprSubsidiary_Sheet1.Columns.Get(11).Label = "Start date of accounting period of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(11).Tag = "StartDateOfAccountingPeriodOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(11).Width = 150.0!
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(12).CellType = TextCellType13
        Me.sprSubsidiary_Sheet1.Columns.Get(12).Label = "End date of accounting period of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(12).Tag = "EndDateOfAccountingPeriodOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(12).Width = 150.0!
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(13).CellType = TextCellType14
        Me.sprSubsidiary_Sheet1.Columns.Get(13).Label = "Percentage of shareholding in subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(13).Tag = "PercentageOfShareholdingInSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(13).Width = 150.0!
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(14).CellType = TextCellType15
        Me.sprSubsidiary_Sheet1.Columns.Get(14).Label = "Reporting currency of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(14).Tag = "ReportingCurrencyOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(14).Width = 150.0!
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(15).CellType = TextCellType16
        Me.sprSubsidiary_Sheet1.Columns.Get(15).Label = "Exchange rate as applicable for subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(15).Tag = "ExchangeRateAsApplicableForSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(15).Width = 150.0!
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(16).CellType = TextCellType17
        Me.sprSubsidiary_Sheet1.Columns.Get(16).Label = "Share capital of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(16).Tag = "ShareCapitalOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(16).Width = 150.0!
        TextCellType18.Multiline = True
        TextCellType18.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(17).CellType = TextCellType18
        Me.sprSubsidiary_Sheet1.Columns.Get(17).Label = "Reserves and surplus of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(17).Tag = "ReservesAndSurplusOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(17).Width = 150.0!
        TextCellType19.Multiline = True
        TextCellType19.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(18).CellType = TextCellType19
        Me.sprSubsidiary_Sheet1.Columns.Get(18).Label = "Total assets of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(18).Tag = "TotalAssetsOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(18).Width = 150.0!
        TextCellType20.Multiline = True
        TextCellType20.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(19).CellType = TextCellType20
        Me.sprSubsidiary_Sheet1.Columns.Get(19).Label = "Total liabilities of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(19).Tag = "TotalLiabilitiesOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(19).Width = 150.0!
        TextCellType21.Multiline = True
        TextCellType21.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(20).CellType = TextCellType21
        Me.sprSubsidiary_Sheet1.Columns.Get(20).Label = "Investment of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(20).Tag = "InvestmentOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(20).Width = 150.0!
        TextCellType22.Multiline = True
        TextCellType22.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(21).CellType = TextCellType22
        Me.sprSubsidiary_Sheet1.Columns.Get(21).Label = "Turnover of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(21).Tag = "TurnoverOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(21).Width = 150.0!
        TextCellType23.Multiline = True
        TextCellType23.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(22).CellType = TextCellType23
        Me.sprSubsidiary_Sheet1.Columns.Get(22).Label = "Profit before tax of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(22).Tag = "ProfitBeforeTaxOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(22).Width = 150.0!
        TextCellType24.Multiline = True
        TextCellType24.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(23).CellType = TextCellType24
        Me.sprSubsidiary_Sheet1.Columns.Get(23).Label = "Provision for tax of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(23).Tag = "ProvisionForTaxOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(23).Width = 150.0!
        TextCellType25.Multiline = True
        TextCellType25.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(24).CellType = TextCellType25
        Me.sprSubsidiary_Sheet1.Columns.Get(24).Label = "Profit after tax of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(24).Tag = "ProfitAfterTaxOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(24).Width = 150.0!
        TextCellType26.Multiline = True
        TextCellType26.WordWrap = True
        Me.sprSubsidiary_Sheet1.Columns.Get(25).CellType = TextCellType26
        Me.sprSubsidiary_Sheet1.Columns.Get(25).Label = "Proposed dividend of subsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(25).Tag = "ProposedDividendOfSubsidiary"
        Me.sprSubsidiary_Sheet1.Columns.Get(25).Width = 150.0!
        Me.sprSubsidiary_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprSubsidiaryOthers_Sheet1
        '
        Me.sprSubsidiaryOthers_Sheet1.Reset()
        Me.sprSubsidiaryOthers_Sheet1.SheetName = "Sheet1"
        Me.sprSubsidiaryOthers_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubsidiaryOthers_Sheet1.ColumnCount = 6
        Me.sprSubsidiaryOthers_Sheet1.RowCount = 1
        Me.sprSubsidiaryOthers_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSubsidiaryOthers_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubsidiaryOthers_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(0).CellType = TextCellType27
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(0).Label = "Disclosure of subsidiary"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(0).Tag = "DisclosureOfSubsidiary"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(1).CellType = TextCellType28
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(1).Label = "Company subsidary"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(1).Tag = "CompanySubsidary"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType29.Multiline = True
        TextCellType29.WordWrap = True
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(2).CellType = TextCellType29
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(2).Label = "Number of subsidiary companies"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(2).Tag = "NumberOfSubsidiaryCompanies"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType30.Multiline = True
        TextCellType30.WordWrap = True
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(3).CellType = TextCellType30
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(3).Label = "Whether company has subsidiary companies which are yet to commence operations"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(3).Tag = "WhetherCompanyHasSubsidiaryCompaniesWhichAreYetToCommenceOperations"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType31.Multiline = True
        TextCellType31.WordWrap = True
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(4).CellType = TextCellType31
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(4).Label = "Whether company has subsidiary companies liquidated or sold during year"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(4).Tag = "WhetherCompanyHasSubsidiaryCompaniesLiquidatedOrSoldDuringYear"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType32.Multiline = True
        TextCellType32.WordWrap = True
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(5).CellType = TextCellType32
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(5).Label = "Details if exemption is granted for statement under section 129"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(5).Tag = "DetailsIfExemptionIsGrantedForStatementUnderSection129"
        Me.sprSubsidiaryOthers_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprSubsidiaryOthers_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprSubsidiariesYetToCommence_Sheet1
        '
        Me.sprSubsidiariesYetToCommence_Sheet1.Reset()
        Me.sprSubsidiariesYetToCommence_Sheet1.SheetName = "Sheet1"
        Me.sprSubsidiariesYetToCommence_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubsidiariesYetToCommence_Sheet1.ColumnCount = 6
        Me.sprSubsidiariesYetToCommence_Sheet1.RowCount = 4
        Me.sprSubsidiariesYetToCommence_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSubsidiariesYetToCommence_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubsidiariesYetToCommence_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType33.Multiline = True
        TextCellType33.WordWrap = True
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(0).CellType = TextCellType33
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(0).Label = "Name of subsidiary which is yet to commence operations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(0).Tag = "NameOfSubsidiaryWhichIsYetToCommenceOperations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType34.Multiline = True
        TextCellType34.WordWrap = True
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(1).CellType = TextCellType34
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of subsidiary which is yet to commence operations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfSubsidiaryWhichIsYetToCommenceOperations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType35.Multiline = True
        TextCellType35.WordWrap = True
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(2).CellType = TextCellType35
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(2).Label = "CIN of subsidiary company which is yet to commence operations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(2).Tag = "CINOfSubsidiaryCompanyWhichIsYetToCommenceOperations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType36.Multiline = True
        TextCellType36.WordWrap = True
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(3).CellType = TextCellType36
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(3).Label = "PAN of subsidiary company which is yet to commence operations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(3).Tag = "PANOfSubsidiaryCompanyWhichIsYetToCommenceOperations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType37.Multiline = True
        TextCellType37.WordWrap = True
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(4).CellType = TextCellType37
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(4).Label = "Identification number of foreign subsidiary which is yet to commence operations in country of incorporation or residence"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignSubsidiaryWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType38.Multiline = True
        TextCellType38.WordWrap = True
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(5).CellType = TextCellType38
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence foreign subsidiary which is yet to commence operations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignSubsidiaryWhichIsYetToCommenceOperations"
        Me.sprSubsidiariesYetToCommence_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprSubsidiariesYetToCommence_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprSubsidiariesLiquidated_Sheet1
        '
        Me.sprSubsidiariesLiquidated_Sheet1.Reset()
        Me.sprSubsidiariesLiquidated_Sheet1.SheetName = "Sheet1"
        Me.sprSubsidiariesLiquidated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubsidiariesLiquidated_Sheet1.ColumnCount = 6
        Me.sprSubsidiariesLiquidated_Sheet1.RowCount = 4
        Me.sprSubsidiariesLiquidated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSubsidiariesLiquidated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubsidiariesLiquidated_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType39.Multiline = True
        TextCellType39.WordWrap = True
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(0).CellType = TextCellType39
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(0).Label = "Name of subsidiary liquidated or sold during year"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(0).Tag = "NameOfSubsidiaryLiquidatedOrSoldDuringYear"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType40.Multiline = True
        TextCellType40.WordWrap = True
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(1).CellType = TextCellType40
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of subsidiary liquidated or sold during year"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfSubsidiaryLiquidatedOrSoldDuringYear"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType41.Multiline = True
        TextCellType41.WordWrap = True
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(2).CellType = TextCellType41
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(2).Label = "CIN of subsidiary company liquidated or sold during year"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(2).Tag = "CINOfSubsidiaryCompanyLiquidatedOrSoldDuringYear"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType42.Multiline = True
        TextCellType42.WordWrap = True
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(3).CellType = TextCellType42
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(3).Label = "PAN of subsidiary company liquidated or sold during year"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(3).Tag = "PANOfSubsidiaryCompanyLiquidatedOrSoldDuringYear"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType43.Multiline = True
        TextCellType43.WordWrap = True
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(4).CellType = TextCellType43
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(4).Label = "Identification number of foreign subsidiary liquidated or sold during year in country of incorporation or residence"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignSubsidiaryLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType44.Multiline = True
        TextCellType44.WordWrap = True
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(5).CellType = TextCellType44
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence foreign subsidiary liquidated or sold during year"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignSubsidiaryLiquidatedOrSoldDuringYear"
        Me.sprSubsidiariesLiquidated_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprSubsidiariesLiquidated_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmNoteSubsidiaryInformation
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
        Me.Controls.Add(Me.sprSubsidiary)
        Me.Controls.Add(Me.lblSubsidiaryOthers)
        Me.Controls.Add(Me.sprSubsidiaryOthers)
        Me.Controls.Add(Me.lblSubsidiariesYetToCommence)
        Me.Controls.Add(Me.sprSubsidiariesYetToCommence)
        Me.Controls.Add(Me.lblSubsidiariesLiquidated)
        Me.Controls.Add(Me.sprSubsidiariesLiquidated)
        Me.Name = "frmNoteSubsidiaryInformation"
        Me.Tag = "17"
        Me.Text = "[202800] Notes - Subsidiary information"
        CType(Me.sprSubsidiary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiaryOthers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiaryOthers_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiariesYetToCommence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiariesYetToCommence_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiariesLiquidated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSubsidiariesLiquidated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sprSubsidiary As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidiary_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblSubsidiaryOthers As System.Windows.Forms.Label
    Friend WithEvents sprSubsidiaryOthers As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidiaryOthers_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSubsidiariesYetToCommence As System.Windows.Forms.Label
    Friend WithEvents sprSubsidiariesYetToCommence As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidiariesYetToCommence_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSubsidiariesLiquidated As System.Windows.Forms.Label
    Friend WithEvents sprSubsidiariesLiquidated As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidiariesLiquidated_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
