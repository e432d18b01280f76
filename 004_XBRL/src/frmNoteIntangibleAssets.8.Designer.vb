Partial Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprInTangibleAssetsDetails_Sheet1.FrozenColumnCount = 3
        Me.sprInTangibleAssetsDetails_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprInTangibleAssetsDetails_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInTangibleAssetsDetails_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInTangibleAssetsDetails_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInTangibleAssetsDetails_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprInTangibleAssetsDetails_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprInTangibleAssetsDetails.SetViewportLeftColumn(0, 0, 3)
        Me.sprInTangibleAssetsDetails.SetActiveViewport(0, 0, -1)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Financial Year : "
        '
        'lblFY
        '
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(124, 24)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(169, 20)
        Me.lblFY.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(300, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(260, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Note : Fields with * are Mandatory"
        '
        'btnsubmit
        '
        Me.btnsubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsubmit.ForeColor = System.Drawing.Color.Black
        Me.btnsubmit.Location = New System.Drawing.Point(208, 527)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 26)
        Me.btnsubmit.TabIndex = 4
        Me.btnsubmit.Text = "&Save"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'btnPreviewIntangibleAsset
        '
        Me.btnPreviewIntangibleAsset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewIntangibleAsset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewIntangibleAsset.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewIntangibleAsset.Location = New System.Drawing.Point(286, 527)
        Me.btnPreviewIntangibleAsset.Name = "btnPreviewIntangibleAsset"
        Me.btnPreviewIntangibleAsset.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewIntangibleAsset.TabIndex = 5
        Me.btnPreviewIntangibleAsset.Text = "&Preview / Print"
        Me.btnPreviewIntangibleAsset.UseVisualStyleBackColor = True
        '
        'btnDeleteDisclosureOfInTangibleAssets
        '
        Me.btnDeleteDisclosureOfInTangibleAssets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDisclosureOfInTangibleAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDisclosureOfInTangibleAssets.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteDisclosureOfInTangibleAssets.Location = New System.Drawing.Point(399, 527)
        Me.btnDeleteDisclosureOfInTangibleAssets.Name = "btnDeleteDisclosureOfInTangibleAssets"
        Me.btnDeleteDisclosureOfInTangibleAssets.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDisclosureOfInTangibleAssets.TabIndex = 6
        Me.btnDeleteDisclosureOfInTangibleAssets.Text = "&Delete"
        Me.btnDeleteDisclosureOfInTangibleAssets.UseVisualStyleBackColor = True
        '
        'btnValidate
        '
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidate.ForeColor = System.Drawing.Color.Black
        Me.btnValidate.Location = New System.Drawing.Point(477, 527)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(100, 26)
        Me.btnValidate.TabIndex = 7
        Me.btnValidate.Text = "&Validate Data"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Black
        Me.btnclose.Location = New System.Drawing.Point(580, 527)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 26)
        Me.btnclose.TabIndex = 8
        Me.btnclose.Text = "&Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'sprInformationOnMaterialIndividualIntangibleAssetsTable
        '
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.About = "3.0.2004.2005"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.AccessibleDescription = "sprInformationOnMaterialIndividualIntangibleAssetsTable, Sheet1, Row 0, Column 0, "
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.BackColor = System.Drawing.SystemColors.Window
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.EditModeReplace = True
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.Location = New System.Drawing.Point(11, 47)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.Name = "sprInformationOnMaterialIndividualIntangibleAssetsTable"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1})
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.Size = New System.Drawing.Size(778, 476)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.TabIndex = 9
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.TextTipAppearance = TipAppearance3
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.Visible = False
        '
        'sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1
        '
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Reset()
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnCount = 5
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.RowCount = 22
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.RowHeader.ColumnCount = 0
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(0, 0).RowSpan = 2
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(0, 0).Value = "GoodwillMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(0, 1).Value = "GoodwillOnConsolidationSubsidiariesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(1, 0).Value = "GoodwillMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(1, 1).Value = "GoodwillOnInvestmentsJointVenturesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(2, 0).RowSpan = 2
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(2, 0).Value = "BrandsAndTradeMarksMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(2, 1).Value = "BrandsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(3, 0).Value = "BrandsAndTradeMarksMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(3, 1).Value = "TradeMarksMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(4, 0).Value = "ComputerSoftwareMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(4, 1).Value = "ComputerSoftwareMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(5, 0).Value = "MastheadsAndPublishingTitlesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(5, 1).Value = "MastheadsAndPublishingTitlesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(6, 0).Value = "MiningRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(6, 1).Value = "MiningRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(7, 0).RowSpan = 4
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(7, 0).Value = "CopyrightsPatentsAndOtherOperatingRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(7, 1).Value = "CopyrightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(8, 0).Value = "CopyrightsPatentsAndOtherOperatingRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(8, 1).Value = "PatentsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(9, 0).Value = "CopyrightsPatentsAndOtherOperatingRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(9, 1).Value = "OtherIntellectualPropertyRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(10, 0).Value = "CopyrightsPatentsAndOtherOperatingRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(10, 1).Value = "ServicesAndOperatingRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(11, 0).RowSpan = 5
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(11, 0).Value = "RecipesFormulaeModelsDesignsAndPrototypesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(11, 1).Value = "RecipesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(12, 0).Value = "RecipesFormulaeModelsDesignsAndPrototypesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(12, 1).Value = "FormulaeMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(13, 0).Value = "RecipesFormulaeModelsDesignsAndPrototypesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(13, 1).Value = "ModelsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(14, 0).Value = "RecipesFormulaeModelsDesignsAndPrototypesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(14, 1).Value = "DesignsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(15, 0).Value = "RecipesFormulaeModelsDesignsAndPrototypesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(15, 1).Value = "PrototypesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(16, 0).RowSpan = 3
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(16, 0).Value = "LicensesAndFranchiseMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(16, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(16, 1).Value = "LicensesMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(17, 0).Value = "LicensesAndFranchiseMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(17, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(17, 1).Value = "ExplorationLicenseMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(18, 0).Value = "LicensesAndFranchiseMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(18, 1).Value = "FranchiseMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(19, 0).RowSpan = 3
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(19, 0).Value = "OtherIntangibleAssetsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(19, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(19, 1).Value = "KnowhowMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(20, 0).Value = "OtherIntangibleAssetsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(20, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(20, 1).Value = "CommercialContractualRightsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(21, 0).Value = "OtherIntangibleAssetsMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(21, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(21, 1).Value = "OtherIntangibleAssetsOthersMember"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Material individual intangible assets [Axis]"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Sub Member"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Description of material intangible asset"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Carrying amount of material intangible asset"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Remaining amortization period of material intangible asset"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(0).Locked = True
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(0).Width = 230.0!
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(1).Locked = True
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(1).Width = 210.0!
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 32000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(2).Width = 180.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(3).Width = 120.0!
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 500
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(4).CellType = TextCellType2
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Columns.Get(4).Width = 140.0!
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.FrozenColumnCount = 2
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.SetViewportLeftColumn(0, 0, 2)
        Me.sprInformationOnMaterialIndividualIntangibleAssetsTable.SetActiveViewport(0, 0, -1)
        '
        'sprAdditionalInformationIntangibleAssets
        '
        Me.sprAdditionalInformationIntangibleAssets.About = "3.0.2004.2005"
        Me.sprAdditionalInformationIntangibleAssets.AccessibleDescription = "sprAdditionalInformationIntangibleAssets, Sheet1, Row 0, Column 0, "
        Me.sprAdditionalInformationIntangibleAssets.BackColor = System.Drawing.SystemColors.Window
        Me.sprAdditionalInformationIntangibleAssets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAdditionalInformationIntangibleAssets.EditModeReplace = True
        Me.sprAdditionalInformationIntangibleAssets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAdditionalInformationIntangibleAssets.Location = New System.Drawing.Point(11, 47)
        Me.sprAdditionalInformationIntangibleAssets.Name = "sprAdditionalInformationIntangibleAssets"
        Me.sprAdditionalInformationIntangibleAssets.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAdditionalInformationIntangibleAssets.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAdditionalInformationIntangibleAssets_Sheet1})
        Me.sprAdditionalInformationIntangibleAssets.Size = New System.Drawing.Size(778, 476)
        Me.sprAdditionalInformationIntangibleAssets.TabIndex = 10
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAdditionalInformationIntangibleAssets.TextTipAppearance = TipAppearance4
        Me.sprAdditionalInformationIntangibleAssets.Visible = False
        '
        'sprAdditionalInformationIntangibleAssets_Sheet1
        '
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Reset()
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnCount = 13
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.RowCount = 3
    End Sub

End Class
