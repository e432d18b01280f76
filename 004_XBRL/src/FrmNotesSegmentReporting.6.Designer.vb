Partial Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()

        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim TextCellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPer" & _
            "AS16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 18).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType25.MaximumValue = 99999999999999R
        NumberCellType25.MinimumValue = -9999999999999.99R
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 18).CellType = NumberCellType25
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 18).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 18).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 19).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 19).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 19).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(20, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondary" & _
            "ReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 0).CellType = TextCellType50
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 0).Value = "          EliminationOfSecondaryIntersegmentAmountsMember"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryRepor" & _
            "tableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPer" & _
            "AS16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(21, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondary" & _
            "ReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 0).CellType = TextCellType51
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 0).Value = "          UnallocatedSecondarySegmentAmountsMember"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 1).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 2).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 3).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryRepor" & _
            "tableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 4).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 4).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 5).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 6).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 7).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 8).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 9).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 10).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 10).Value = 0
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 11).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 12).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResult" & _
            "sSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 13).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 14).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 15).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 16).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 17).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPer" & _
            "AS16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 18).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 19).Locked = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Cells.Get(22, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondary" & _
            "ReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "SecondaryReportableSegmentsMember"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Nature of secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Revenue secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Revenues from transactions with other reportable segments of same enterprise s" & _
            "econdary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Total revenues from external customers and transactions with other reportable" & _
            " segments of same enterprise secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Segment result secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Assets secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Liabilities secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Cost incurred to acquire tangible assets secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Cost incurred to acquire intangible assets secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Total cost incurred to acquire tangible and intangible assets secondary report" & _
            "able segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Depreciation and amortisation expense secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Non-cash items other than depreciation and amortization included in arriving a" & _
            "t segment results secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "Net cash flows from (used in) operating activities secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Net cash flows from (used in) investing activities secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Net cash flows from (used in) financing activities secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Description of material reconciling items secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Description of fact that segment result has been arrived at after considering i" & _
            "nterest as per AS16 borrowing cost secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Description of types of products and services included in each reported segment " & _
            "secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Description of composition of geography segments included in each reported segm" & _
            "ent secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfSecondarySeg_Sheet1.ColumnHeader.Rows.Get(0).Height = 90.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType52.MaxLength = 100000
        TextCellType52.Multiline = True
        TextCellType52.WordWrap = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).CellType = TextCellType52
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).Label = "SecondaryReportableSegmentsMember"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(0).Width = 287.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType53.MaxLength = 0
        TextCellType53.Multiline = True
        TextCellType53.WordWrap = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(1).CellType = TextCellType53
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(1).Label = "Nature of secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(1).Tag = "NatureOfSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(1).Width = 131.0!
        NumberCellType26.MaximumValue = 99999999999999R
        NumberCellType26.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(2).CellType = NumberCellType26
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(2).Label = "Revenue secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(2).Tag = "RevenueSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(2).Width = 120.0!
        NumberCellType27.MaximumValue = 99999999999999R
        NumberCellType27.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(3).CellType = NumberCellType27
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(3).Label = "Revenues from transactions with other reportable segments of same enterprise seco" & _
            "ndary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReporta" & _
            "bleSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(3).Width = 120.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType28.MaximumValue = 99999999999999R
        NumberCellType28.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).CellType = NumberCellType28
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).Label = "Total revenues from external customers and transactions with other reportable seg" & _
            "ments of same enterprise secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" & _
            "riseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(4).Width = 150.0!
        NumberCellType29.MaximumValue = 99999999999999R
        NumberCellType29.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(5).CellType = NumberCellType29
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(5).Label = "Segment result secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(5).Tag = "SegmentResultSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(5).Width = 120.0!
        NumberCellType30.MaximumValue = 99999999999999R
        NumberCellType30.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(6).CellType = NumberCellType30
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(6).Label = "Assets secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(6).Tag = "AssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(6).Width = 120.0!
        NumberCellType31.MaximumValue = 99999999999999R
        NumberCellType31.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(7).CellType = NumberCellType31
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(7).Label = "Liabilities secondary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(7).Tag = "LiabilitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(7).Width = 120.0!
        NumberCellType32.MaximumValue = 99999999999999R
        NumberCellType32.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(8).CellType = NumberCellType32
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(8).Label = "Cost incurred to acquire tangible assets secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(8).Tag = "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(8).Width = 120.0!
        NumberCellType33.MaximumValue = 99999999999999R
        NumberCellType33.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(9).CellType = NumberCellType33
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(9).Label = "Cost incurred to acquire intangible assets secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(9).Tag = "CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(9).Width = 120.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType34.MaximumValue = 99999999999999R
        NumberCellType34.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).CellType = NumberCellType34
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).Formula = "SUM(RC[-2]+RC[-1])"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).Label = "Total cost incurred to acquire tangible and intangible assets secondary reportabl" & _
            "e segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).TabStop = False
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(10).Width = 150.0!
        NumberCellType35.MaximumValue = 99999999999999R
        NumberCellType35.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(11).CellType = NumberCellType35
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(11).Label = "Depreciation and amortisation expense secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(11).Tag = "DepreciationAndAmortisationExpenseSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(11).Width = 86.0!
        NumberCellType36.MaximumValue = 99999999999999R
        NumberCellType36.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(12).CellType = NumberCellType36
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(12).Label = "Non-cash items other than depreciation and amortization included in arriving at s" & _
            "egment results secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResults" & _
            "SecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(12).Width = 117.0!
        NumberCellType37.MaximumValue = 99999999999999R
        NumberCellType37.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(13).CellType = NumberCellType37
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(13).Label = "Net cash flows from (used in) operating activities secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(13).Tag = "CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(13).Width = 96.0!
        NumberCellType38.MaximumValue = 99999999999999R
        NumberCellType38.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(14).CellType = NumberCellType38
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(14).Label = "Net cash flows from (used in) investing activities secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(14).Tag = "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(14).Width = 91.0!
        NumberCellType39.MaximumValue = 99999999999999R
        NumberCellType39.MinimumValue = -99999999999999R
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(15).CellType = NumberCellType39
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(15).Label = "Net cash flows from (used in) financing activities secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(15).Tag = "CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(15).Width = 90.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.PeachPuff
        TextCellType54.MaxLength = 0
        TextCellType54.Multiline = True
        TextCellType54.WordWrap = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(16).CellType = TextCellType54
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(16).Label = "Description of material reconciling items secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(16).Tag = "DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(16).Width = 145.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.PeachPuff
        TextCellType55.MaxLength = 0
        TextCellType55.Multiline = True
        TextCellType55.WordWrap = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(17).CellType = TextCellType55
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(17).Label = "Description of fact that segment result has been arrived at after considering inte" & _
            "rest as per AS16 borrowing cost secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS" & _
            "16BorrowingCostSecondaryReportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(17).Width = 139.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.PeachPuff
        TextCellType56.MaxLength = 0
        TextCellType56.Multiline = True
        TextCellType56.WordWrap = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(18).CellType = TextCellType56
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(18).Label = "Description of types of products and services included in each reported segment s" & _
            "econdary reportable segment *"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryRepo" & _
            "rtableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(18).Width = 149.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.PeachPuff
        TextCellType57.MaxLength = 0
        TextCellType57.Multiline = True
        TextCellType57.WordWrap = True
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(19).CellType = TextCellType57
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(19).Label = "Description of composition of geography segments included in each reported segmen" & _
            "t secondary reportable segment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryR" & _
            "eportableSegment"
        Me.SprDetailsOfSecondarySeg_Sheet1.Columns.Get(19).Width = 138.0!
        Me.SprDetailsOfSecondarySeg_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SprDetailsOfSecondarySeg_Sheet1.FrozenColumnCount = 1
        Me.SprDetailsOfSecondarySeg_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.SprDetailsOfSecondarySeg_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfSecondarySeg_Sheet1.Rows.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.Rows.Get(20).Locked = True
        Me.SprDetailsOfSecondarySeg_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfSecondarySeg_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprDetailsOfSecondarySeg_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsOfSecondarySeg.SetViewportLeftColumn(0, 0, 1)
        Me.SprDetailsOfSecondarySeg.SetActiveViewport(0, 0, -1)
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSave.Location = New System.Drawing.Point(12, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False

        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 5)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 74
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'grpFootNote
        '
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.Label13)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(263, 161)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(509, 234)
        Me.grpFootNote.TabIndex = 89
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(68, 201)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(52, 13)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(17, 88)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(479, 110)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(0, 42)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1019, 17)
        Me.lblFillFrom.TabIndex = 94
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDelete.Location = New System.Drawing.Point(77, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 95
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(806, 275)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 96
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(55, 168)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 23)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Assign &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(7, 20)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(187, 145)
        Me.txtNotetext.TabIndex = 0
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(333, 22)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(350, 17)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'PanelCustBaseOnCustLocation
        '
        Me.PanelCustBaseOnCustLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.btnDeleteAddGeoRevenueCustLoc)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.btnPreviewAddGeoRevenueCustLoc)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.lblFYCustLoc)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.Label9)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.Label10)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.btnCloseAddGeoRevenueCustLoc)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.btnSaveAddGeoRevenueCustLoc)
        Me.PanelCustBaseOnCustLocation.Controls.Add(Me.SprDetailsOfCustomerBasedLoc)
        Me.PanelCustBaseOnCustLocation.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.PanelCustBaseOnCustLocation.Location = New System.Drawing.Point(855, 552)
        Me.PanelCustBaseOnCustLocation.Name = "PanelCustBaseOnCustLocation"
        Me.PanelCustBaseOnCustLocation.Size = New System.Drawing.Size(184, 114)
        Me.PanelCustBaseOnCustLocation.TabIndex = 113
        Me.PanelCustBaseOnCustLocation.Visible = False
        '
        'btnDeleteAddGeoRevenueCustLoc
        '
        Me.btnDeleteAddGeoRevenueCustLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteAddGeoRevenueCustLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteAddGeoRevenueCustLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteAddGeoRevenueCustLoc.Location = New System.Drawing.Point(357, 200)
        Me.btnDeleteAddGeoRevenueCustLoc.Name = "btnDeleteAddGeoRevenueCustLoc"
        Me.btnDeleteAddGeoRevenueCustLoc.Size = New System.Drawing.Size(58, 25)
        Me.btnDeleteAddGeoRevenueCustLoc.TabIndex = 80
        Me.btnDeleteAddGeoRevenueCustLoc.Text = "&Delete"
        Me.btnDeleteAddGeoRevenueCustLoc.UseVisualStyleBackColor = False
        '
        'btnPreviewAddGeoRevenueCustLoc
        '
        Me.btnPreviewAddGeoRevenueCustLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewAddGeoRevenueCustLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewAddGeoRevenueCustLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewAddGeoRevenueCustLoc.Location = New System.Drawing.Point(249, 200)
        Me.btnPreviewAddGeoRevenueCustLoc.Name = "btnPreviewAddGeoRevenueCustLoc"
        Me.btnPreviewAddGeoRevenueCustLoc.Size = New System.Drawing.Size(100, 25)
        Me.btnPreviewAddGeoRevenueCustLoc.TabIndex = 75
        Me.btnPreviewAddGeoRevenueCustLoc.Text = "&Preview / Print"
        Me.btnPreviewAddGeoRevenueCustLoc.UseVisualStyleBackColor = False
        '
        'lblFYCustLoc
        '
        Me.lblFYCustLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFYCustLoc.ForeColor = System.Drawing.Color.Black
        Me.lblFYCustLoc.Location = New System.Drawing.Point(118, 33)
        Me.lblFYCustLoc.MinimumSize = New System.Drawing.Size(80, 15)
        Me.lblFYCustLoc.Name = "lblFYCustLoc"
        Me.lblFYCustLoc.Size = New System.Drawing.Size(80, 15)
        Me.lblFYCustLoc.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(89, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(610, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Additional Geographical Disclosure Of Revenue From Customers Based On Customer Lo" &
    "cation"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 15)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Financial Year"
        '
        'btnCloseAddGeoRevenueCustLoc
        '
        Me.btnCloseAddGeoRevenueCustLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseAddGeoRevenueCustLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseAddGeoRevenueCustLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseAddGeoRevenueCustLoc.Location = New System.Drawing.Point(423, 200)
        Me.btnCloseAddGeoRevenueCustLoc.Name = "btnCloseAddGeoRevenueCustLoc"
        Me.btnCloseAddGeoRevenueCustLoc.Size = New System.Drawing.Size(58, 25)
        Me.btnCloseAddGeoRevenueCustLoc.TabIndex = 10
        Me.btnCloseAddGeoRevenueCustLoc.Text = "&Close"
        Me.btnCloseAddGeoRevenueCustLoc.UseVisualStyleBackColor = False
        '
        'btnSaveAddGeoRevenueCustLoc
        '
        Me.btnSaveAddGeoRevenueCustLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAddGeoRevenueCustLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAddGeoRevenueCustLoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAddGeoRevenueCustLoc.Location = New System.Drawing.Point(187, 200)
        Me.btnSaveAddGeoRevenueCustLoc.Name = "btnSaveAddGeoRevenueCustLoc"
        Me.btnSaveAddGeoRevenueCustLoc.Size = New System.Drawing.Size(54, 25)
        Me.btnSaveAddGeoRevenueCustLoc.TabIndex = 9
        Me.btnSaveAddGeoRevenueCustLoc.Text = "&Save"
        Me.btnSaveAddGeoRevenueCustLoc.UseVisualStyleBackColor = False
        '
        'SprDetailsOfCustomerBasedLoc
        '
        Me.SprDetailsOfCustomerBasedLoc.About = "3.0.2004.2005"
        Me.SprDetailsOfCustomerBasedLoc.AccessibleDescription = "SprDetailsOfCustomerBasedLoc, Sheet1, Row 0, Column 0, "
        Me.SprDetailsOfCustomerBasedLoc.BackColor = System.Drawing.SystemColors.Control
        Me.SprDetailsOfCustomerBasedLoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SprDetailsOfCustomerBasedLoc.EditModeReplace = True
        Me.SprDetailsOfCustomerBasedLoc.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDetailsOfCustomerBasedLoc.Location = New System.Drawing.Point(92, 52)
        Me.SprDetailsOfCustomerBasedLoc.Name = "SprDetailsOfCustomerBasedLoc"
        Me.SprDetailsOfCustomerBasedLoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDetailsOfCustomerBasedLoc.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDetailsOfCustomerBasedLoc_Sheet1})
        Me.SprDetailsOfCustomerBasedLoc.Size = New System.Drawing.Size(539, 141)
        Me.SprDetailsOfCustomerBasedLoc.TabIndex = 7
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDetailsOfCustomerBasedLoc.TextTipAppearance = TipAppearance15
        Me.SprDetailsOfCustomerBasedLoc.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'SprDetailsOfCustomerBasedLoc_Sheet1
        '
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Reset()
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.SheetName = "Sheet1"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ColumnCount = 2
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.RowCount = 5
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Cells.Get(0, 0).Locked = False
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Cells.Get(0, 1).Locked = False
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Cells.Get(0, 1).Tag = "RevenueFromExternalCustomers"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Description of revenue from external customers based on customer location"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Revenue from external customers"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.ColumnHeader.Rows.Get(0).Height = 37.0!
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.PeachPuff
        TextCellType58.MaxLength = 0
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(0).CellType = TextCellType58
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(0).Label = "Description of revenue from external customers based on customer location"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(0).Locked = False
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(0).Tag = "DescriptionOfRevenueFromExternalCustomersBasedOnCustomerLocation"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(0).Width = 396.0!
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        NumberCellType40.MaximumValue = 99999999999999R
        NumberCellType40.MinimumValue = -99999999999999R
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(1).CellType = NumberCellType40
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(1).Label = "Revenue from external customers"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(1).Tag = "RevenueFromExternalCustomers"
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.Columns.Get(1).Width = 100.0!
        Me.SprDetailsOfCustomerBasedLoc_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub


End Class
