Partial Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerA" & _
    "S16BorrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReporta" & _
    "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(21, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRe" & _
    "portableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 0).CellType = TextCellType11
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 0).Value = "          UnallocatedPrimarySegmentAmountsMember"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReportab" & _
    "leSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterpr" & _
    "isePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
    "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerA" & _
    "S16BorrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReporta" & _
    "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(22, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRe" & _
    "portableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "PrimaryReportableSegmentsMember"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Revenue primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Revenues from transactions with other reportable segments of same enterprise p" & _
    "rimary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total revenues from external customers and transactions with other reportable" & _
    " segments of same enterprise primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Segment result primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Assets primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Liabilities primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Cost incurred to acquire tangible assets primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cost incurred to acquire intangible assets primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Total cost incurred to acquire tangible and intangible assets primary reportabl" & _
    "e segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Depreciation and amortisation expense primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Non-cash items other than depreciation and amortization included in arriving at " & _
    "segment results primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Net cash flows from (used in) operating activities primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Net cash flows from (used in) investing activities primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Net cash flows from (used in) financing activities primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Description of material reconciling items primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Description of fact that segment result has been arrived at after considering i" & _
    "nterest as per as16 borrowing cost primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Description of types of products and services included in each reported segment " & _
    "primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Description of composition of geography segments included in each reported segm" & _
    "ent primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnHeader.Rows.Get(0).Height = 85.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType12.MaxLength = 100000
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).CellType = TextCellType12
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).Label = "PrimaryReportableSegmentsMember"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(0).Width = 310.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType13.MaxLength = 0
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(1).CellType = TextCellType13
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(1).Label = "Nature of primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(1).Width = 140.0!
        NumberCellType11.MaximumValue = 99999999999999.0R
        NumberCellType11.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(2).CellType = NumberCellType11
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(2).Label = "Revenue primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(2).Width = 120.0!
        NumberCellType12.MaximumValue = 99999999999999.0R
        NumberCellType12.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(3).CellType = NumberCellType12
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(3).Label = "Revenues from transactions with other reportable segments of same enterprise primary" & _
    " reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReportable" & _
    "Segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(3).Width = 120.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).CellType = NumberCellType13
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).Label = "Total revenues from external customers and transactions with other reportable segm" & _
    "ents of same enterprise primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterpr" & _
    "isePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(4).Width = 150.0!
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(5).CellType = NumberCellType14
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(5).Label = "Segment result primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(5).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(5).Width = 120.0!
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(6).CellType = NumberCellType15
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(6).Label = "Assets primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(6).Width = 120.0!
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(7).CellType = NumberCellType16
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(7).Label = "Liabilities primary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(7).Width = 120.0!
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(8).CellType = NumberCellType17
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(8).Label = "Cost incurred to acquire tangible assets primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(8).Width = 120.0!
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(9).CellType = NumberCellType18
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(9).Label = "Cost incurred to acquire intangible assets primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(9).Width = 120.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).CellType = NumberCellType19
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).Label = "Total cost incurred to acquire tangible and intangible assets primary reportable se" & _
    "gment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(10).Width = 150.0!
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(11).CellType = NumberCellType20
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(11).Label = "Depreciation and amortisation expense primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(11).Width = 120.0!
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(12).CellType = NumberCellType21
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(12).Label = "Non-cash items other than depreciation and amortization included in arriving at se" & _
    "gment results primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsP" & _
    "rimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(12).Width = 118.0!
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(13).CellType = NumberCellType22
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(13).Label = "Net cash flows from (used in) operating activities primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(13).Width = 120.0!
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(14).CellType = NumberCellType23
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(14).Label = "Net cash flows from (used in) investing activities primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(14).Width = 120.0!
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(15).CellType = NumberCellType24
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(15).Label = "Net cash flows from (used in) financing activities primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(15).Width = 140.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.PeachPuff
        TextCellType14.MaxLength = 0
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(16).CellType = TextCellType14
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(16).Label = "Description of material reconciling items primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(16).Width = 140.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.PeachPuff
        TextCellType15.MaxLength = 0
        TextCellType15.Multiline = True
        TextCellType15.WordWrap = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(17).CellType = TextCellType15
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(17).Label = "Description of fact that segment result has been arrived at after considering inte" & _
    "rest as per as16 borrowing cost primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16" & _
    "BorrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(17).Width = 140.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.PeachPuff
        TextCellType16.MaxLength = 0
        TextCellType16.Multiline = True
        TextCellType16.WordWrap = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(18).CellType = TextCellType16
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(18).Label = "Description of types of products and services included in each reported segment pr" & _
    "imary reportable segment *"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReporta" & _
    "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(18).Width = 140.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.PeachPuff
        TextCellType17.MaxLength = 0
        TextCellType17.Multiline = True
        TextCellType17.WordWrap = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(19).CellType = TextCellType17
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(19).Label = "Description of composition of geography segments included in each reported segment" & _
    " primary reportable segment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRe" & _
    "portableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Columns.Get(19).Width = 140.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.FrozenColumnCount = 1
        Me.SprDetailsOfPrimarySeg_Sheet1.FrozenRowCount = 2
        Me.SprDetailsOfPrimarySeg_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprDetailsOfPrimarySeg_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfPrimarySeg_Sheet1.Rows.Get(1).Height = 18.0!
        Me.SprDetailsOfPrimarySeg_Sheet1.Rows.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprDetailsOfPrimarySeg_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsOfPrimarySeg.SetViewportLeftColumn(0, 0, 1)
        Me.SprDetailsOfPrimarySeg.SetViewportTopRow(0, 0, 2)
        Me.SprDetailsOfPrimarySeg.SetActiveViewport(0, -1, -1)
        '
        'btnValidateDataDetailsOfPrimarySegment
        '
        Me.btnValidateDataDetailsOfPrimarySegment.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataDetailsOfPrimarySegment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDetailsOfPrimarySegment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataDetailsOfPrimarySegment.Location = New System.Drawing.Point(687, 477)
        Me.btnValidateDataDetailsOfPrimarySegment.Name = "btnValidateDataDetailsOfPrimarySegment"
        Me.btnValidateDataDetailsOfPrimarySegment.Size = New System.Drawing.Size(100, 25)
        Me.btnValidateDataDetailsOfPrimarySegment.TabIndex = 79
        Me.btnValidateDataDetailsOfPrimarySegment.Text = "&Validate Data"
        Me.btnValidateDataDetailsOfPrimarySegment.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsofPrimarySegment
        '
        Me.btnDeleteDetailsofPrimarySegment.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsofPrimarySegment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsofPrimarySegment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsofPrimarySegment.Location = New System.Drawing.Point(554, 477)
        Me.btnDeleteDetailsofPrimarySegment.Name = "btnDeleteDetailsofPrimarySegment"
        Me.btnDeleteDetailsofPrimarySegment.Size = New System.Drawing.Size(58, 25)
        Me.btnDeleteDetailsofPrimarySegment.TabIndex = 78
        Me.btnDeleteDetailsofPrimarySegment.Text = "Delete"
        Me.btnDeleteDetailsofPrimarySegment.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 480)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(333, 15)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Note : The Fields represented with * are Mandatory"
        '
        'btnPreviewDetailsOfPrimarySegment
        '
        Me.btnPreviewDetailsOfPrimarySegment.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsOfPrimarySegment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfPrimarySegment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfPrimarySegment.Location = New System.Drawing.Point(446, 477)
        Me.btnPreviewDetailsOfPrimarySegment.Name = "btnPreviewDetailsOfPrimarySegment"
        Me.btnPreviewDetailsOfPrimarySegment.Size = New System.Drawing.Size(100, 25)
        Me.btnPreviewDetailsOfPrimarySegment.TabIndex = 76
        Me.btnPreviewDetailsOfPrimarySegment.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfPrimarySegment.UseVisualStyleBackColor = False
        '
        'lblFinYear
        '
        Me.lblFinYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinYear.ForeColor = System.Drawing.Color.Black
        Me.lblFinYear.Location = New System.Drawing.Point(129, 27)
        Me.lblFinYear.MaximumSize = New System.Drawing.Size(80, 15)
        Me.lblFinYear.Name = "lblFinYear"
        Me.lblFinYear.Size = New System.Drawing.Size(80, 15)
        Me.lblFinYear.TabIndex = 13
        '
        'LBFY
        '
        Me.LBFY.AutoSize = True
        Me.LBFY.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBFY.Location = New System.Drawing.Point(150, 3)
        Me.LBFY.Name = "LBFY"
        Me.LBFY.Size = New System.Drawing.Size(0, 15)
        Me.LBFY.TabIndex = 12
        '
        'btnCloseDetailsofPrimarySegment
        '
        Me.btnCloseDetailsofPrimarySegment.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsofPrimarySegment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsofPrimarySegment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsofPrimarySegment.Location = New System.Drawing.Point(620, 477)
        Me.btnCloseDetailsofPrimarySegment.Name = "btnCloseDetailsofPrimarySegment"
        Me.btnCloseDetailsofPrimarySegment.Size = New System.Drawing.Size(58, 25)
        Me.btnCloseDetailsofPrimarySegment.TabIndex = 11
        Me.btnCloseDetailsofPrimarySegment.Text = "Close"
        Me.btnCloseDetailsofPrimarySegment.UseVisualStyleBackColor = False
        '
        'btnSaveDetailsofPrimarySegment
        '
        Me.btnSaveDetailsofPrimarySegment.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsofPrimarySegment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsofPrimarySegment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsofPrimarySegment.Location = New System.Drawing.Point(383, 477)
        Me.btnSaveDetailsofPrimarySegment.Name = "btnSaveDetailsofPrimarySegment"
        Me.btnSaveDetailsofPrimarySegment.Size = New System.Drawing.Size(54, 25)
        Me.btnSaveDetailsofPrimarySegment.TabIndex = 10
        Me.btnSaveDetailsofPrimarySegment.Text = "Save"
        Me.btnSaveDetailsofPrimarySegment.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Financial Year"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(397, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = " Details Of Primary Segment "
        '
        'PanelSecSegment
        '
        Me.PanelSecSegment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSecSegment.Controls.Add(Me.btnValidateDataDetailsOfSecondaryStatement)
        Me.PanelSecSegment.Controls.Add(Me.btnDeleteDetailsOfSecondaryStatement)
        Me.PanelSecSegment.Controls.Add(Me.Label8)
        Me.PanelSecSegment.Controls.Add(Me.btnPrintDetailsOfSecondaryStatement)
        Me.PanelSecSegment.Controls.Add(Me.lblFY)
        Me.PanelSecSegment.Controls.Add(Me.Label4)
        Me.PanelSecSegment.Controls.Add(Me.Label5)
        Me.PanelSecSegment.Controls.Add(Me.btnCloseDetailsOfSecondaryStatement)
        Me.PanelSecSegment.Controls.Add(Me.btnSaveDetailsOfSecondaryStatement)
        Me.PanelSecSegment.Controls.Add(Me.SprDetailsOfSecondarySeg)
        Me.PanelSecSegment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.PanelSecSegment.Location = New System.Drawing.Point(4, 86)
        Me.PanelSecSegment.Name = "PanelSecSegment"
        Me.PanelSecSegment.Size = New System.Drawing.Size(1008, 513)
        Me.PanelSecSegment.TabIndex = 6
        Me.PanelSecSegment.Visible = False
        '
        'btnValidateDataDetailsOfSecondaryStatement
        '
        Me.btnValidateDataDetailsOfSecondaryStatement.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataDetailsOfSecondaryStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDetailsOfSecondaryStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataDetailsOfSecondaryStatement.Location = New System.Drawing.Point(693, 475)
        Me.btnValidateDataDetailsOfSecondaryStatement.Name = "btnValidateDataDetailsOfSecondaryStatement"
        Me.btnValidateDataDetailsOfSecondaryStatement.Size = New System.Drawing.Size(100, 25)
        Me.btnValidateDataDetailsOfSecondaryStatement.TabIndex = 80
        Me.btnValidateDataDetailsOfSecondaryStatement.Text = "&Validate Data"
        Me.btnValidateDataDetailsOfSecondaryStatement.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfSecondaryStatement
        '
        Me.btnDeleteDetailsOfSecondaryStatement.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfSecondaryStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfSecondaryStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfSecondaryStatement.Location = New System.Drawing.Point(565, 475)
        Me.btnDeleteDetailsOfSecondaryStatement.Name = "btnDeleteDetailsOfSecondaryStatement"
        Me.btnDeleteDetailsOfSecondaryStatement.Size = New System.Drawing.Size(58, 25)
        Me.btnDeleteDetailsOfSecondaryStatement.TabIndex = 79
        Me.btnDeleteDetailsOfSecondaryStatement.Text = "Delete"
        Me.btnDeleteDetailsOfSecondaryStatement.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(12, 476)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(333, 15)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Note : The Fields represented with * are Mandatory"
        '
        'btnPrintDetailsOfSecondaryStatement
        '
        Me.btnPrintDetailsOfSecondaryStatement.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintDetailsOfSecondaryStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintDetailsOfSecondaryStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintDetailsOfSecondaryStatement.Location = New System.Drawing.Point(459, 475)
        Me.btnPrintDetailsOfSecondaryStatement.Name = "btnPrintDetailsOfSecondaryStatement"
        Me.btnPrintDetailsOfSecondaryStatement.Size = New System.Drawing.Size(100, 25)
        Me.btnPrintDetailsOfSecondaryStatement.TabIndex = 75
        Me.btnPrintDetailsOfSecondaryStatement.Text = "&Preview / Print"
        Me.btnPrintDetailsOfSecondaryStatement.UseVisualStyleBackColor = False
        '
        'lblFY
        '
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.ForeColor = System.Drawing.Color.Black
        Me.lblFY.Location = New System.Drawing.Point(129, 25)
        Me.lblFY.MinimumSize = New System.Drawing.Size(80, 15)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(80, 15)
        Me.lblFY.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(404, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Details of Secondary Segment"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Financial Year"
        '
        'btnCloseDetailsOfSecondaryStatement
        '
        Me.btnCloseDetailsOfSecondaryStatement.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsOfSecondaryStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfSecondaryStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsOfSecondaryStatement.Location = New System.Drawing.Point(629, 475)
        Me.btnCloseDetailsOfSecondaryStatement.Name = "btnCloseDetailsOfSecondaryStatement"
        Me.btnCloseDetailsOfSecondaryStatement.Size = New System.Drawing.Size(58, 25)
        Me.btnCloseDetailsOfSecondaryStatement.TabIndex = 10
        Me.btnCloseDetailsOfSecondaryStatement.Text = "Close"
        Me.btnCloseDetailsOfSecondaryStatement.UseVisualStyleBackColor = False
        '
        'btnSaveDetailsOfSecondaryStatement
        '
        Me.btnSaveDetailsOfSecondaryStatement.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsOfSecondaryStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfSecondaryStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsOfSecondaryStatement.Location = New System.Drawing.Point(399, 475)
        Me.btnSaveDetailsOfSecondaryStatement.Name = "btnSaveDetailsOfSecondaryStatement"
        Me.btnSaveDetailsOfSecondaryStatement.Size = New System.Drawing.Size(54, 25)
        Me.btnSaveDetailsOfSecondaryStatement.TabIndex = 9
        Me.btnSaveDetailsOfSecondaryStatement.Text = "Save"
        Me.btnSaveDetailsOfSecondaryStatement.UseVisualStyleBackColor = False
        '
        'SprDetailsOfSecondarySeg
        '
        Me.SprDetailsOfSecondarySeg.About = "3.0.2004.2005"
        Me.SprDetailsOfSecondarySeg.AccessibleDescription = "SprDetailsOfSecondarySeg, Sheet1, Row 0, Column 0,           SecondaryReportableSegmen" & _
    "ts1Member"
        Me.SprDetailsOfSecondarySeg.BackColor = System.Drawing.SystemColors.Control
        Me.SprDetailsOfSecondarySeg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SprDetailsOfSecondarySeg.EditModeReplace = True
        Me.SprDetailsOfSecondarySeg.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDetailsOfSecondarySeg.Location = New System.Drawing.Point(9, 51)
        Me.SprDetailsOfSecondarySeg.Name = "SprDetailsOfSecondarySeg"
        Me.SprDetailsOfSecondarySeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDetailsOfSecondarySeg.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDetailsOfSecondarySeg_Sheet1})
        Me.SprDetailsOfSecondarySeg.Size = New System.Drawing.Size(990, 408)
        Me.SprDetailsOfSecondarySeg.TabIndex = 7
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDetailsOfSecondarySeg.TextTipAppearance = TipAppearance3
        Me.SprDetailsOfSecondarySeg.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDetailsOfSecondarySeg.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'SprDetailsOfSecondarySeg_Sheet1
        '
        Me.SprDetailsOfSecondarySeg_Sheet1.Reset()
        Me.SprDetailsOfSecondarySeg_Sheet1.SheetName = "Sheet1"
        Me.SprDetailsOfSecondarySeg_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnCount = 20
        Me.SprDetailsOfSecondarySeg_Sheet1.RowCount = 23
        Me.SprDetailsOfSecondarySeg_Sheet1.RowHeader.ColumnCount = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 0).CellType = TextCellType18
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 0).Value = "          SecondaryReportableSegments1Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReport" & _
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        NumberCellType25.MaximumValue = 99999999.99R
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 10).CellType = NumberCellType25
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResults" & _
    "SecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" & _
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryRepor" & _
    "tableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(0, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondar" & _
    "yReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 0).CellType = TextCellType19
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 0).Value = "          SecondaryReportableSegments2Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReport" & _
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 11).Locked = False
    End Sub
End Class
