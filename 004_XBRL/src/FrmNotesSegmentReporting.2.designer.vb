Partial Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        'SprDetailsOfPrimarySeg_Sheet1
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 0).CellType = CellType2
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 0).Value = "          PrimaryReportableSegments4Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(3, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 0).CellType = CellType3
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 0).Value = "          PrimaryReportableSegments5Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(4, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 0).Value = "          PrimaryReportableSegments6Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(5, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 0).Value = "          PrimaryReportableSegments7Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(6, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 0).Value = "          PrimaryReportableSegments8Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(7, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 0).Value = "          PrimaryReportableSegments9Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(8, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 0).Value = "          PrimaryReportableSegments10Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(9, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 0).Value = "          PrimaryReportableSegments11Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(10, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 0).Value = "          PrimaryReportableSegments12Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16B" & _
            "orrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportabl" & _
            "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(11, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 0).Value = "          PrimaryReportableSegments13Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(12, 6).Tag = "AssetsPrimaryReportableSegment"
    End Sub

End Class
