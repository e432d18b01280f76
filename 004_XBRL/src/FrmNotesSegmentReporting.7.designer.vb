Partial Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim TipAppearance60 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()

        SprDetailsOfCustomerBasedLoc_Sheet1.RowHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SprDetailsOfCustomerBasedLoc_Sheet1.RowHeader.Cells.Get(0, 0).Value = "1"
        CType(Me.SprDetailsOfCustomerBasedLoc_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.RowHeader.Columns.Get(0).Width = 22.0!
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Rows.Get(0).Locked = True
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 97)
        Me.GroupBox4.TabIndex = 115
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference as per Taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(9, 17)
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
        Me.GroupBox3.Location = New System.Drawing.Point(807, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 114
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(9, 17)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(187, 80)
        Me.txtRule.TabIndex = 0
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 5)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 125
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'SprDetailsOfCustBasedLocOfAssesst_Sheet1
        '
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Reset()
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnCount = 5
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowCount = 5
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.PeachPuff
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 0).Locked = False
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 1).Locked = False
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 1).Tag = "SegmentAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.White
        Dim NumberCellType18 As New FarPoint.Win.Spread.CellType.NumberCellType()
        NumberCellType18.MaximumValue = 9.99999999999999E+12R
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 2).CellType = NumberCellType18
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 2).Locked = False
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 2).Tag = "CostIncurredToAcquireTangibleAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.White
        Dim NumberCellType19 As New FarPoint.Win.Spread.CellType.NumberCellType()
        NumberCellType19.MaximumValue = 9.99999999999999E+12R
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 3).CellType = NumberCellType19
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 3).Locked = False
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 3).Tag = "CostIncurredToAcquireIntangibleAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 4).Locked = True
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells.Get(0, 4).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description of segment assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Segment assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Cost incurred to acquire tangible assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Cost incurred to acquire intangible assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total cost incurred to acquire tangible and intangible assets based on loca" & _
    "tion of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ColumnHeader.Rows.Get(0).Height = 61.0!
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.PeachPuff
        Dim TextCellType22 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType22.MaxLength = 0
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(0).CellType = TextCellType22
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(0).Label = "Description of segment assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(0).Tag = "DescriptionOfSegmentAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(0).Width = 124.0!
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.PeachPuff
        Dim TextCellType23 As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType23.MaxLength = 0
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(1).CellType = TextCellType23
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(1).Label = "Segment assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(1).Tag = "SegmentAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(1).Width = 120.0!
        Dim NumberCellType24 As New FarPoint.Win.Spread.CellType.NumberCellType()
        NumberCellType24.MaximumValue = 9.9999999999999E+13R
        NumberCellType24.MinimumValue = -9.9999999999999E+13R
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(2).CellType = NumberCellType24
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(2).Label = "Cost incurred to acquire tangible assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(2).Tag = "CostIncurredToAcquireTangibleAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(2).Width = 120.0!
        Dim NumberCellType25 As New FarPoint.Win.Spread.CellType.NumberCellType()
        NumberCellType25.MaximumValue = 9.9999999999999E+13R
        NumberCellType25.MinimumValue = -9.9999999999999E+13R
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(3).CellType = NumberCellType25
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(3).Label = "Cost incurred to acquire intangible assets based on location of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(3).Tag = "CostIncurredToAcquireIntangibleAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(3).Width = 120.0!
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Dim NumberCellType26 As New FarPoint.Win.Spread.CellType.NumberCellType()
        NumberCellType26.MaximumValue = 9.9999999999999E+13R
        NumberCellType26.MinimumValue = -9.9999999999999E+13R
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).CellType = NumberCellType26
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).Label = "Total cost incurred to acquire tangible and intangible assets based on location " & _
    "of assets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).Locked = True
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).TabStop = False
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsBasedOnLocationOfAssets"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Columns.Get(4).Width = 150.0!
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowHeader.Cells.Get(0, 0).Value = "1"
        CType(Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowHeader.Columns.Get(0).Width = 22.0!
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.Rows.Get(0).Locked = True
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SprDetailsOfCustBasedLocOfAssesst
        '
        Me.SprDetailsOfCustBasedLocOfAssesst.About = "3.0.2004.2005"
        Me.SprDetailsOfCustBasedLocOfAssesst.AccessibleDescription = "SprDetailsOfCustBasedLocOfAssesst, Sheet1, Row 0, Column 0, "
        Me.SprDetailsOfCustBasedLocOfAssesst.BackColor = System.Drawing.SystemColors.Control
        Me.SprDetailsOfCustBasedLocOfAssesst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SprDetailsOfCustBasedLocOfAssesst.EditModeReplace = True
        Me.SprDetailsOfCustBasedLocOfAssesst.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDetailsOfCustBasedLocOfAssesst.Location = New System.Drawing.Point(8, 55)
        Me.SprDetailsOfCustBasedLocOfAssesst.Name = "SprDetailsOfCustBasedLocOfAssesst"
        Me.SprDetailsOfCustBasedLocOfAssesst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDetailsOfCustBasedLocOfAssesst.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1})
        Me.SprDetailsOfCustBasedLocOfAssesst.Size = New System.Drawing.Size(680, 167)
        Me.SprDetailsOfCustBasedLocOfAssesst.TabIndex = 7
        TipAppearance60.BackColor = System.Drawing.SystemColors.Info
        TipAppearance60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance60.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDetailsOfCustBasedLocOfAssesst.TextTipAppearance = TipAppearance60
        Me.SprDetailsOfCustBasedLocOfAssesst.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'btnSaveAddGeoDetailsOnAssetLoc
        '
        Me.btnSaveAddGeoDetailsOnAssetLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAddGeoDetailsOnAssetLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAddGeoDetailsOnAssetLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAddGeoDetailsOnAssetLoc.Location = New System.Drawing.Point(233, 235)
        Me.btnSaveAddGeoDetailsOnAssetLoc.Name = "btnSaveAddGeoDetailsOnAssetLoc"
        Me.btnSaveAddGeoDetailsOnAssetLoc.Size = New System.Drawing.Size(54, 25)
        Me.btnSaveAddGeoDetailsOnAssetLoc.TabIndex = 9
        Me.btnSaveAddGeoDetailsOnAssetLoc.Text = "Save"
        Me.btnSaveAddGeoDetailsOnAssetLoc.UseVisualStyleBackColor = False
        '
        'btnCloseAddGeoDetailsOnAssetLoc
        '
        Me.btnCloseAddGeoDetailsOnAssetLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseAddGeoDetailsOnAssetLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseAddGeoDetailsOnAssetLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseAddGeoDetailsOnAssetLoc.Location = New System.Drawing.Point(465, 235)
        Me.btnCloseAddGeoDetailsOnAssetLoc.Name = "btnCloseAddGeoDetailsOnAssetLoc"
        Me.btnCloseAddGeoDetailsOnAssetLoc.Size = New System.Drawing.Size(58, 25)
        Me.btnCloseAddGeoDetailsOnAssetLoc.TabIndex = 10
        Me.btnCloseAddGeoDetailsOnAssetLoc.Text = "Close"
        Me.btnCloseAddGeoDetailsOnAssetLoc.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Financial Year"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(73, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(555, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Additional Geographical Disclosure Of Details On Assets Based On Location Of Ass" & _
    "ets"
        '
        'lblFYDetailsOfAsset
        '
        Me.lblFYDetailsOfAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFYDetailsOfAsset.ForeColor = System.Drawing.Color.Black
        Me.lblFYDetailsOfAsset.Location = New System.Drawing.Point(113, 31)
        Me.lblFYDetailsOfAsset.MinimumSize = New System.Drawing.Size(80, 15)
        Me.lblFYDetailsOfAsset.Name = "lblFYDetailsOfAsset"
        Me.lblFYDetailsOfAsset.Size = New System.Drawing.Size(80, 15)
        Me.lblFYDetailsOfAsset.TabIndex = 13
        '
        'btnPreviewAddGeoDetailsOnAssetLoc
        '
        Me.btnPreviewAddGeoDetailsOnAssetLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewAddGeoDetailsOnAssetLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewAddGeoDetailsOnAssetLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewAddGeoDetailsOnAssetLoc.Location = New System.Drawing.Point(293, 235)
        Me.btnPreviewAddGeoDetailsOnAssetLoc.Name = "btnPreviewAddGeoDetailsOnAssetLoc"
        Me.btnPreviewAddGeoDetailsOnAssetLoc.Size = New System.Drawing.Size(100, 25)
        Me.btnPreviewAddGeoDetailsOnAssetLoc.TabIndex = 75
        Me.btnPreviewAddGeoDetailsOnAssetLoc.Text = "&Preview / Print"
        Me.btnPreviewAddGeoDetailsOnAssetLoc.UseVisualStyleBackColor = False
        '
        'btnDeleteAddGeoDetailsOnAssetLoc
        '
        Me.btnDeleteAddGeoDetailsOnAssetLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteAddGeoDetailsOnAssetLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAddGeoDetailsOnAssetLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteAddGeoDetailsOnAssetLoc.Location = New System.Drawing.Point(400, 235)
        Me.btnDeleteAddGeoDetailsOnAssetLoc.Name = "btnDeleteAddGeoDetailsOnAssetLoc"
        Me.btnDeleteAddGeoDetailsOnAssetLoc.Size = New System.Drawing.Size(58, 25)
        Me.btnDeleteAddGeoDetailsOnAssetLoc.TabIndex = 81
        Me.btnDeleteAddGeoDetailsOnAssetLoc.Text = "Delete"
        Me.btnDeleteAddGeoDetailsOnAssetLoc.UseVisualStyleBackColor = False
        '
        'PanelLocOfAssets
        '
        Me.PanelLocOfAssets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLocOfAssets.Controls.Add(Me.btnDeleteAddGeoDetailsOnAssetLoc)
        Me.PanelLocOfAssets.Controls.Add(Me.btnPreviewAddGeoDetailsOnAssetLoc)
        Me.PanelLocOfAssets.Controls.Add(Me.lblFYDetailsOfAsset)
        Me.PanelLocOfAssets.Controls.Add(Me.Label6)
        Me.PanelLocOfAssets.Controls.Add(Me.Label7)
        Me.PanelLocOfAssets.Controls.Add(Me.btnCloseAddGeoDetailsOnAssetLoc)
        Me.PanelLocOfAssets.Controls.Add(Me.btnSaveAddGeoDetailsOnAssetLoc)
        Me.PanelLocOfAssets.Controls.Add(Me.SprDetailsOfCustBasedLocOfAssesst)
        Me.PanelLocOfAssets.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.PanelLocOfAssets.Location = New System.Drawing.Point(724, 562)
        Me.PanelLocOfAssets.Name = "PanelLocOfAssets"
        Me.PanelLocOfAssets.Size = New System.Drawing.Size(118, 93)
        Me.PanelLocOfAssets.TabIndex = 112
        Me.PanelLocOfAssets.Visible = False
        '
        'FrmNotesSegmentReporting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.PanelSecSegment)
        Me.Controls.Add(Me.PanelLocOfAssets)
        Me.Controls.Add(Me.PanelCustBaseOnCustLocation)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblSegmentReport)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.sprNotes)
        Me.Controls.Add(Me.PanelPrimarySegment)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNotesSegmentReporting))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmNotesSegmentReporting"
        Me.Tag = "30"
        Me.Text = "[201300] Notes - Segments "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPrimarySegment.ResumeLayout(False)
        Me.PanelPrimarySegment.PerformLayout()
        CType(Me.SprDetailsOfPrimarySeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDetailsOfPrimarySeg_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSecSegment.ResumeLayout(False)
        Me.PanelSecSegment.PerformLayout()
        CType(Me.SprDetailsOfSecondarySeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDetailsOfSecondarySeg_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.PanelCustBaseOnCustLocation.ResumeLayout(False)
        Me.PanelCustBaseOnCustLocation.PerformLayout()
        CType(Me.SprDetailsOfCustomerBasedLoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDetailsOfCustomerBasedLoc_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDetailsOfCustBasedLocOfAssesst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLocOfAssets.ResumeLayout(False)
        Me.PanelLocOfAssets.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
