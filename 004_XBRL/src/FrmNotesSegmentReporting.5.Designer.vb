Partial Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        '
        'SprDetailsOfSecondarySeg_Sheet1
        '
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(1, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 0).CellType = TextCellType5
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 0).Value = "          SecondaryReportableSegments3Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(2, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 0).CellType = TextCellType6
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 0).Value = "          SecondaryReportableSegments4Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(3, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 0).CellType = TextCellType7
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 0).Value = "          SecondaryReportableSegments5Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(4, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 0).CellType = TextCellType8
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 0).Value = "          SecondaryReportableSegments6Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(5, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 0).CellType = TextCellType9
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 0).Value = "          SecondaryReportableSegments7Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(6, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 0).CellType = TextCellType10
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 0).Value = "          SecondaryReportableSegments8Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(7, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 0).CellType = TextCellType11
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 0).Value = "          SecondaryReportableSegments9Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(8, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 0).Value = "          SecondaryReportableSegments10Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(9, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 0).Value = "          SecondaryReportableSegments11Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSe" &
    "condaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" &
    "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReport" &
    "ableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(10, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" &
    "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 0).Value = "          SecondaryReportableSegments12Member"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" &
    "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(11, 12).Locked = False
    End Sub

End Class
