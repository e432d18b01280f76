' Copies one block of rows from the Excel worksheet held in Sheet into a SQL Server table of the
' same name, all inside one transaction. ImportPYDetailsOfTable first deletes the table's rows for
' the current company, previous year, FY and report type. It then fills a DataTable from that
' table to get its column layout and reads the sheet row by row, building a new DataRow per
' labelled row with data columns filled by position. A SqlCommandBuilder inserts the new rows
' through the same adapter before the commit. The method depends on form state set elsewhere:
' Sheet, the label lookup table dtLabelDefination, and the shared connection and company, year and
' report values in DRALETIX.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Text.RegularExpressions

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports one table's previous-year rows from Sheet. intRowIndex and intColumnIndex are the
    ''' first data row and column, intRowHeader is the row holding column headers, and intLastCol is
    ''' the last column read, inclusive. intLastRow caps the rows read, and 0 means the sheet's full
    ''' row count. intHeaderCol is the column holding each row's label and defaults to column A.
    ''' Every exception rolls back the whole import and is rethrown, so blnUploadStatus is set only
    ''' when the rows were committed.
    ''' </summary>
    Public Sub ImportPYDetailsOfTable(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)

        Dim DtAdp As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim i As Integer
        Dim cmdDelete As SqlClient.SqlCommand
        Dim serverColName As String
        Dim row As DataRow
        ' Index into dt.Columns of the next table column to fill. It is reset for each sheet row
        ' and advances only for sheet columns that are not skipped.
        Dim j As Int32
        Dim excelColName As String
        Dim labelName As String
        Dim cellContent As String
        ' Last sheet column read, inclusive, copied from intLastCol.
        Dim lastColRange As Integer
        ' Last sheet row read, inclusive: intLastRow when it is positive, otherwise the sheet's
        ' row count.
        Dim lastRowRange As Integer

        ' The shared connection is replaced with a new one only when it is Closed or Broken; in
        ' any other state it is reused as it is.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New System.Data.SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' The transaction starts before the delete so that the delete, the select and the inserts
        ' either all take effect or none do.
        Dim tx As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Try
        ' Progress text for the user. It is cleared only when an Abstract label ends the row loop.
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' The table name is wrapped in brackets because several of the names passed in contain
        ' spaces and hyphens. Only the four filter values are parameters.
        DRALETIX.StrSql = "Delete From [" & strTableName & "] " & _
                        "Where CompanyID = @CompanyID And " & _
                        "YearDetail = @PreviousYear And " & _
                        "FY = @FY And " & _
                        "ReportType = @ReportType"
        cmdDelete = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient will not run a command on a connection that has a pending local transaction
        ' unless the command is enlisted in that transaction, so this line is required.
        cmdDelete.Transaction = tx
        cmdDelete.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' A year that is Nothing is sent as an empty string, so the parameter always carries a
        ' value. An unset year therefore matches only rows whose year is empty.
        cmdDelete.Parameters.AddWithValue("@PreviousYear", If(DRALETIX.strPreviousYear, ""))
        cmdDelete.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdDelete.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' The delete runs before any row is read, inside a transaction committed only after the
        ' final Update. If reading the sheet or the final Update fails, the delete is rolled back
        ' and the earlier rows for this company, year and report type remain.
        cmdDelete.ExecuteNonQuery()

        ' For the named tables, an explicit column list fixes the order of dt.Columns. The sheet's
        ' data columns are mapped onto that order from index 4. These queries select YearDetail =
        ' @FY, so they load current-year rows that the delete did not touch. Those rows stay
        ' Unchanged and are never sent back by Update.
        If strTableName = "DisclosureOfNumberAndWeightedAverageExerciseFY12" Then
            DRALETIX.StrSql = "Select CompanyID, " & _
                                "FY, " & _
                                "ReportType, " & _
                                "YearDetail, " & _
                                "MemberName, " & _
                                "NumberOfStockOptionsInEmployeeSharebasedPaymentArrangement, " & _
                                "WeightedAverageExercisePriceOfStockOptionsInEmployeeSharebasedPaymentArrangement " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "DetailsOfClassesOfShareCapitalFY12" Then
            ' Index 4 is ElementName, which receives the row label instead of a cell value. Sheet
            ' columns from intColumnIndex + 1 onward then fill the ten equity columns and then the
            ' ten preference columns, in that order.
            DRALETIX.StrSql = "Select CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "ElementName, " & _
                            "EquityShares1Member, " & _
                            "EquityShares2Member, " & _
                            "EquityShares3Member, " & _
                            "EquityShares4Member, " & _
                            "EquityShares5Member, " & _
                            " EquityShares6Member, " & _
                            "EquityShares7Member, " & _
                            "EquityShares8Member, " & _
                            "EquityShares9Member, " & _
                            "EquityShares10Member, " & _
                            "PreferenceShares1Member, " & _
                            "PreferenceShares2Member, " & _
                            " PreferenceShares3Member, " & _
                            "PreferenceShares4Member, " & _
                            "PreferenceShares5Member, " & _
                            "PreferenceShares6Member, " & _
                            "PreferenceShares7Member, " & _
                            "PreferenceShares8Member, " & _
                            " PreferenceShares9Member, " & _
                            "PreferenceShares10Member " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"

        ElseIf strTableName = "DetailsOfShareHoldingFivePercentFY12" Then
            ' Index 4 is MemberName, so the first sheet data column lands there. That value is
            ' replaced with the row label only for the DisclOfSholdMTFivePInComp sheet.
            DRALETIX.StrSql = "Select CompanyID, " & _
                        "FY, " & _
                        "YearDetail, " & _
                        "ReportType, " & _
                        "MemberName, " & _
                        "ClassesOfShareCapitalAxis, " & _
                        "TypeOfShare, " & _
                        "NameOfShareholder, " & _
                        "CINOfShareholder, " & _
                        "PANOfShareholder, " & _
                        "CountryOfIncorporationOrResidenceOfShareholder, " & _
                        "NumberOfSharesHeldInCompany, " & _
                        "PercentageOfShareholdingInCompany " & _
                        " From [" & strTableName & "] " & _
                        "Where CompanyID = @CompanyID And " & _
                        "FY = @FY And " & _
                        "ReportType = @ReportType And " & _
                        "YearDetail = @FY"

        ElseIf strTableName = "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12" Then
            ' No member or element column is selected, so every sheet data column, starting at
            ' intColumnIndex, maps straight onto the borrowing columns in this order.
            DRALETIX.StrSql = "Select CompanyID, " & _
                    "FY, " & _
                    "YearDetail, " & _
                    "ReportType, " & _
                    "ClassificationBasedOnTimePeriodAxis, " & _
                    "ClassificationOfBorrowingsAxis, " & _
                    "SubclassificationOfBorrowingsAxis, " & _
                    "Borrowings, " & _
                    "NatureOfSecurity, " & _
                    "DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesThoughSuchSecurity, " & _
                    "AggregateAmountOfLoansGuaranteedByDirectors, " & _
                    " AggregateAmountOfLoansGuaranteedByOthers, " & _
                    "ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue, " & _
                    "TermsOfRepaymentOfTermLoansAndOtherLoans, " & _
                    " BeginningDateOfContinuingDefaultForBorrowings, " & _
                    "OutstandingAmountOfContinuingDefaultPrincipal, " & _
                    "OutstandingAmountOfContinuingDefaultInterest " & _
                    "From [" & strTableName & "] " & _
                    "Where CompanyID = @CompanyID And " & _
                    "FY = @FY And " & _
                    "ReportType = @ReportType And " & _
                    "YearDetail = @FY"
        ElseIf strTableName = "NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12" Then
            ' Index 4 is ElementName, so the row label fills it, and the next two sheet columns go
            ' to LongTermMember and ShortTermMember.
            DRALETIX.StrSql = "SELECT CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "ElementName, " & _
                            "LongTermMember, " & _
                            "ShortTermMember " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "NotesSubclassificationFY12-DetailProducingProertiesFY12" Then

            ' The opening and closing column names contain hyphens and must stay bracketed to be
            ' valid SQL.
            DRALETIX.StrSql = "SELECT CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "MemberName, " & _
                            "[ProducingProperties-Opening], " & _
                            "TransferFromPreproducingProperties, " & _
                            "DepletionProducingProperties, " & _
                            "OtherAdjustmentsProducingProperties, " & _
                            "ChangesInProducingProperties, " & _
                            "[ProducingProperties-Closing] " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "NotesSubclassificationFY12-LoansAndAdvancesFY12" Then
            ' Index 4 is ClassificationBasedOnTimePeriodMember and index 5 is MemberName, so the
            ' first two sheet data columns fill those two. The remaining sheet columns follow in
            ' this order.
            DRALETIX.StrSql = "Select CompanyID, " & _
                        "FY, " & _
                        "YearDetail, " & _
                        "ReportType, " & _
                        "ClassificationBasedOnTimePeriodMember, " & _
                        "MemberName, " & _
                        "ClassificationOfAssetsBasedOnSecurityMember, " & _
                        "LoansAndAdvancesGross, " & _
                        " AllowanceForBadAndDoubtfulLoansAndAdvances, " & _
                        "LoansAndAdvances, " & _
                        "DetailsOfLoansAndAdvancesToRelatedParties, " & _
                        "NatureOfOtherLoansAndAdvances, " & _
                        "LoansAndAdvancesDueByDirectors, " & _
                        " LoansAndAdvancesDueByOtherOfficers, " & _
                        "LoansAndAdvancesDueByOthers, " & _
                        "LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
                        "LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
                        " LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
                        "LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, " & _
                        "LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector " & _
                        " From [" & strTableName & "] " & _
                        "Where CompanyID = @CompanyID And " & _
                        "FY = @FY And " & _
                        "ReportType = @ReportType And " & _
                        "YearDetail = @FY"

        ElseIf strTableName = "Notes ResurveAndSurplus - ChangesInReserveFY12" Then
            ' This table reads its headers from two sheet rows (see the column loop), and its data
            ' columns start with MemberName at index 4. Reordering this list would shift every
            ' reserve value into a different column.
            DRALETIX.StrSql = "Select CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "MemberName, " & _
                             "[Reserves-Opening], " & _
                            "ProfitLossForPeriod, " & _
                            "OtherAdditionsToReserves, " & _
                            "AdditionsToReserves, " & _
                            "SecuritiesPremiumAdjustedBonusShares, " & _
                            " SecuritiesPremiumAdjustedWritingOffPreliminaryExpenses, " & _
                            "SecuritiesPremiumAdjustedWritingOffDiscountExpensesIssueSharesDebentures, " & _
                            "SecuritiesPremiumAdjustedPremiumPayableRedemptionPreferenceSharesDebentures, " & _
                            " SecuritiesPremiumAdjustedPurchaseOwnSharesOtherSecuritiesUnderSection68, " & _
                            "OtherUtilisationOfSecuritiesPremiumIfPermitted, " & _
                            "OtherDeductionsToReserves, " & _
                            "DeductionsToReserves, " & _
                            "InterimEquityDividendAppropriation, " & _
                            "InterimPreferredDividendAppropriation, " & _
                            " InterimSpecialDividendAppropriation, " & _
                            "InterimDividendAppropriation, " & _
                            "FinalEquityDividendAppropriation, " & _
                            "FinalPreferredDividendAppropriation, " & _
                            "FinalSpecialDividendAppropriation, " & _
                            "FinalDividendAppropriation, " & _
                            " DividendAppropriation, " & _
                            "EquityDividendTaxAppropriation, " & _
                            "PreferredDividendTaxAppropriation, " & _
                            "DividendTaxAppropriation, " & _
                            "OtherAppropriations, " & _
                            "TransferToGeneralReserve, " & _
                            " AppropriationsForDividendDividendTaxAndGeneralReserve, " & _
                            "AppropriationTowardsBonusShares, " & _
                            "ChangesInReserves, " & _
                            "[Reserves-Closing], " & _
                            "DescriptionOfNatureAndPurposeOfOtherReserves, " & _
                            " VenturersShareOfPostAcquisitionReservesOfJointlyControlledEnterprise, " & _
                            "DisclosureOfDetailsOfTransferToCapitalRedemptionReserveOnAccountOfCompanyPurchasesOfOwnShares " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12" Then
            ' Index 4 is MemberName, overwritten with the row label when the sheet is
            ' DisclOfSecondaryReportableSeg. Every later sheet column maps onto the segment
            ' columns in the listed order.
            DRALETIX.StrSql = "Select CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "MemberName, " & _
                            "NatureOfSecondaryReportableSegment, " & _
                            "RevenueSecondaryReportableSegment, " & _
                            " RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReportableSegment, " & _
                            "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReportableSegment, " & _
                            "SegmentResultSecondaryReportableSegment, " & _
                            " AssetsSecondaryReportableSegment, " & _
                            "LiabilitiesSecondaryReportableSegment, " & _
                            "CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment, " & _
                            " CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment, " & _
                            "CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment, " & _
                            " DepreciationAndAmortisationExpenseSecondaryReportableSegment, " & _
                            "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSecondaryReportableSegment, " & _
                            " CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment, " & _
                            "CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment, " & _
                            " CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment, " & _
                            "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryReportableSegment, " & _
                            " DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment, " & _
                            "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16BorrowingCostSecondaryReportableSegment, " & _
                            " DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReportableSegment " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12" Then
            ' Only two data columns follow the four key columns, so intLastCol must not reach past
            ' the second data column of the sheet. Otherwise Columns.Item throws and the import
            ' rolls back.
            DRALETIX.StrSql = "Select CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "DescriptionOfRevenueFromExternalCustomersBasedOnCustomerLocation, " & _
                            "RevenueFromExternalCustomers " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12" Then
            ' Five data columns follow the four key columns, filled in this order from
            ' intColumnIndex.
            DRALETIX.StrSql = "Select CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "DescriptionOfSegmentAssetsBasedOnLocationOfAssets, " & _
                            "SegmentAssetsBasedOnLocationOfAssets, " & _
                            "CostIncurredToAcquireTangibleAssetsBasedOnLocationOfAssets, " & _
                            "CostIncurredToAcquireIntangibleAssetsBasedOnLocationOfAssets, " & _
                            "CostIncurredToAcquireTangibleAndIntangibleAssetsBasedOnLocationOfAssets " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12" Then
            ' MemberName at index 4 and one amount column at index 5. The Leases and
            ' DetailsOfLeasesTables sheets replace MemberName with the row label.
            DRALETIX.StrSql = "SELECT CompanyID, " & _
                            "FY, " & _
                            "YearDetail, " & _
                            "ReportType, " & _
                            "MemberName, " & _
                            "MinimumOperatingLeasePaymentsReceivable " & _
                            " From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "DetailsOfImpairmentLossRecognisedOrReversedFY12" Then
            ' MemberName is the third data column here (index 6), after the two axis columns, so
            ' it receives a cell value unless the DisclImpmtLoss&RevOfImpmtLoss sheet override
            ' replaces it.
            DRALETIX.StrSql = "Select CompanyID, " & _
                        "FY, " & _
                        "YearDetail, " & _
                        "ReportType, " & _
                        "IndividualAssetsOrCashGeneratingUnitsAxis, " & _
                        "ClassesOfAssetsAxis, " & _
                        "MemberName, " & _
                        " ExplanationOfMainEventsAndCircumstancesThatLedToRecognitionOfImpairmentLossesAndReversalsOfImpairmentLosses, " & _
                        "ImpairmentLoss, " & _
                        "ReversalOfImpairmentLoss, " & _
                        "NatureOfAsset, " & _
                        "DescriptionOfCashGeneratingUnit, " & _
                        "DescriptionOfCurrentAndFormerWayOfAggregatingAssetsWhereThereHasBeenChangeFromPreviousYearAndAlsoReasonsForChangeTextBlock, " & _
                        " DisclosureOfWhetherRecoverableAmountOfAssetIsNetSellingPriceOrItsValueInUse, " & _
                        "DisclosureOfBasisUsedToDetermineNetSellingPriceIfRecoverableAmountIsNetSellingPrice, " & _
                        "DiscountRateInCurrentEstimateOfValueInUse, " & _
                        "DiscountRateInPreviousEstimateOfValueInUse " & _
                        " From [" & strTableName & "] " & _
                        "Where CompanyID = @CompanyID And " & _
                        "FY = @FY And " & _
                        "ReportType = @ReportType And " & _
                        "YearDetail = @FY"

        ElseIf strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12" Then
            ' ReportType comes before YearDetail in this list, unlike some tables above. Indexes 0
            ' to 3 are set by name, so only the order from index 4 matters.
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, " & _
                            "MemberName, DescriptionOfRawMaterialsCategory, " & _
                            "RawMaterialsConsumed From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" Then
            ' MemberName, the description and the amount sit at indexes 4 to 6, filled from three
            ' consecutive sheet columns.
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, " & _
                            "MemberName, DescriptionOfGoodsPurchased, " & _
                            "GoodsPurchased From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"

        ElseIf strTableName = "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12" Then
            ' Three amount columns follow the description. Their order here must match the order
            ' of the sheet's columns.
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, " & _
                            "MemberName, DescriptionOfFinishedGoods, " & _
                            "AmountOfSales, AmountOfClosingInventory, AmountOfOpeningInventory " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12" Then
            ' The axis column at index 5 is filled with the sheet cell text, like any other data
            ' column.
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, " & _
                            "MemberName, SubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis, " & _
                            "ValueConsumed, PercentageOfConsumption " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfWorkInProgressFY12" Then
            ' MemberName, description and amount at indexes 4 to 6.
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, " & _
                            "MemberName, DescriptionOfWorkInProgress, " & _
                            "WorkInProgress From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"

        ElseIf strTableName = "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12" Then
            ' Purchases come before sales, matching the assumed left-to-right order of the sheet
            ' columns.
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, " & _
                            "MemberName, DescriptionOfTradedGoods, " & _
                            "AmountOfPurchasesOfTradedGoods, AmountOfSalesOfTradedGoods " & _
                            "From [" & strTableName & "] " & _
                            "Where CompanyID = @CompanyID And " & _
                            "FY = @FY And " & _
                            "ReportType = @ReportType And " & _
                            "YearDetail = @FY"

        Else
            ' Any other table is loaded with all columns and filtered on the previous year. That
            ' is the same set of rows the delete has just removed inside this transaction, so dt
            ' comes back with the table's schema and no rows. Data is then mapped from index 5, so
            ' the first five columns are never filled from the sheet.
            DRALETIX.StrSql = "Select * From [" & strTableName & "] Where " & _
                           "CompanyID = @CompanyID And " & _
                           "FY = @FY And " & _
                           "ReportType = @ReportType And " & _
                           "YearDetail = @PreviousYear"

        End If
        ' This adapter also generates the INSERT command through the SqlCommandBuilder later, so
        ' its select must name a single table.
        DtAdp = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' The select must be enlisted in the open transaction for the same reason as the delete.
        ' That also lets it see the uncommitted delete.
        DtAdp.SelectCommand.Transaction = tx
        DtAdp.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        DtAdp.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        DtAdp.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' @PreviousYear is added for every query, although only the catch-all select refers to it.
        DtAdp.SelectCommand.Parameters.AddWithValue("@PreviousYear", If(DRALETIX.strPreviousYear, ""))
        ' Fill creates a table named after strTableName in ds, which is why the next line looks it
        ' up by that name.
        DtAdp.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)

        If intLastRow > 0 Then
            lastRowRange = intLastRow
        Else
            ' With no row limit the loop may run to the sheet's last row. In practice it stops at
            ' the first blank label cell or at an Abstract label.
            lastRowRange = Sheet.Rows.Count
        End If

        lastColRange = intLastCol

        ' Each pass handles one sheet row: it reads the label, decides whether to stop or skip,
        ' and otherwise builds one new DataRow.
        For i = intRowIndex To lastRowRange

            Dim Abstract As Boolean = False
            ' Text returns the cell as displayed, so formatted numbers such as thousands
            ' separators or percent signs are stored exactly as shown.
            cellContent = Trim(Sheet.Cells.Item(i, intHeaderCol).Text.ToString)
            ' Single quotes are doubled because the label is embedded in a DataTable.Select filter
            ' literal. For example, Director's becomes Director''s.
            cellContent = Replace(cellContent, "'", "''")

            ' The first blank label ends the import of rows, so any rows after a gap in the label
            ' column are never read.
            If cellContent = "" Then
                Exit For
            Else
                ' A label that matches a StandardLabel is replaced by that entry's ElementName.
                ' Otherwise the cell text is used with its quotes restored. Only the first match
                ' is taken if several rows share the label.
                If dtLabelDefination.Select("StandardLabel ='" & cellContent.Trim & "'").Length > 0 Then
                    labelName = dtLabelDefination.Select("StandardLabel ='" & cellContent.Trim & "'")(0).Item("ElementName")
                Else
                    labelName = Replace(cellContent, "''", "'").Trim
                End If
            End If

            ' A label ending in ABSTRACT, in any case, ends the whole row loop. For example, a row
            ' labelled SharesAbstract stops the import at that row, and nothing below it is read.
            If Not UCase(Microsoft.VisualBasic.Right(labelName, 8)) = "ABSTRACT" Then
                ' A label ending in TEXTBLOCK skips only that row, and the loop moves to the next
                ' sheet row.
                If Not UCase(Microsoft.VisualBasic.Right(labelName, 9)) = "TEXTBLOCK" Then
                    If Abstract = False Then
                        ' The four key columns are set by name, so they are right whatever their
                        ' position in dt. Data columns are filled by position below.
                        row = dt.NewRow
                        row.Item("CompanyID") = DRALETIX.intCompanyID
                        row.Item("FY") = DRALETIX.strFY
                        row.Item("YearDetail") = DRALETIX.strPreviousYear
                        row.Item("ReportType") = DRALETIX.intNatureOfReport

                        ' Column headers normally come from intRowHeader. The reserves table
                        ' overrides this per column.
                        Dim rowNumber As Integer = intRowHeader

                        ' The explicitly listed tables put their first data column at index 4.
                        ' Select * tables start at index 5.
                        ' NotesAdditionalInformationDetailsOfGoodsPurchasedFY12 appears twice in
                        ' this test, which does not change the outcome.
                        If strTableName = "DisclosureOfNumberAndWeightedAverageExerciseFY12" Or strTableName = "DetailsOfClassesOfShareCapitalFY12" _
                        Or strTableName = "DetailsOfShareHoldingFivePercentFY12" Or strTableName = "NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12" _
                        Or strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12" _
                        Or strTableName = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" Or strTableName = "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12" _
                        Or strTableName = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" Or strTableName = "NotesAdditionalInformationDetailsOfWorkInProgressFY12" _
                        Or strTableName = "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12" _
                        Or strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12" _
                        Or strTableName = "NotesSubclassificationFY12-DetailProducingProertiesFY12" Or strTableName = "NotesSubclassificationFY12-LoansAndAdvancesFY12" _
                        Or strTableName = "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12" Or strTableName = "DetailsOfImpairmentLossRecognisedOrReversedFY12" _
                        Or strTableName = "Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12" _
                        Or strTableName = "Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12" _
                        Or strTableName = "Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12" Or strTableName = "Notes ResurveAndSurplus - ChangesInReserveFY12" Then
                            j = 4
                        Else
                            j = 5
                        End If
                        ' Each pass maps one sheet column onto dt column j. Sheet columns and
                        ' table columns advance together except where a column is skipped.
                        For intColumn = intColumnIndex To lastColRange
                            Dim blnSkipColumn As Boolean = False
                            ' In the reserves table, sheet columns 2 and 3 take their header from
                            ' the row above intRowHeader, and every other column uses
                            ' intRowHeader.
                            If strTableName = "Notes ResurveAndSurplus - ChangesInReserveFY12" Then
                                If intColumn = 2 Or intColumn = 3 Then
                                    rowNumber = intRowHeader - 1
                                Else
                                    rowNumber = intRowHeader
                                End If
                            End If
                            ' The header text is used only to look up an element name and compare
                            ' it with the table column. It never selects which column receives the
                            ' value.
                            excelColName = Trim(Sheet.Cells.Item(rowNumber, intColumn).Text.ToString)
                            ' Every character except letters, digits and the caret is removed. For
                            ' example, "Equity shares 1 [Member]" becomes Equityshares1Member.
                            ' Since no quote can remain, the filter below needs no escaping.
                            excelColName = Regex.Replace(excelColName, "[^A-Z^a-z^0-9]", "")
                            If dtLabelDefination.Select("StandardLabel ='" & excelColName.Trim & "'").Length > 0 Then
                                excelColName = dtLabelDefination.Select("StandardLabel ='" & excelColName.Trim & "'")(0).Item("ElementName")
                            Else
                                excelColName = excelColName.Trim
                            End If
                            ' On the Subsidiary Information sheet, columns 33 and 34 are skipped.
                            If Sheet.Name = "Subsidiary Information" And intColumn = 33 Then
                                blnSkipColumn = True
                            ElseIf Sheet.Name = "Subsidiary Information" And intColumn = 34 Then
                                blnSkipColumn = True
                            End If

                            ' On the NoncurrentInvestments sheet, column 11 is skipped.
                            If Sheet.Name = "NoncurrentInvestments" And intColumn = 11 Then
                                blnSkipColumn = True
                            End If

                            ' On the CurrentInvestments sheet, column 11 is skipped.
                            If Sheet.Name = "CurrentInvestments" And intColumn = 11 Then
                                blnSkipColumn = True
                            End If
                            ' A skipped column does not advance j, so the next sheet column fills
                            ' the table column the skipped one would have used.
                            If Not blnSkipColumn Then
                                ' If the sheet has more unskipped columns than dt has from the
                                ' starting index on, Columns.Item throws. The catch then rolls
                                ' back everything, including the delete.
                                serverColName = dt.Columns.Item(j).ColumnName
                                ' The match branch and the final Else write the same cell into the
                                ' same column, so placement is purely positional. A header that
                                ' differs from the table column still lands in column j.
                                If excelColName = serverColName Then
                                    row.Item(excelColName) = Sheet.Cells.Item(i, intColumn).Text.ToString
                                ElseIf serverColName = "ElementName" Then
                                    row.Item(serverColName) = labelName
                                Else

                                    row.Item(serverColName) = Sheet.Cells.Item(i, intColumn).Text.ToString
                                End If
                                ' On these two sheets, MemberName takes the row label instead of
                                ' the cell that mapped onto it.
                                If Sheet.Name = "DisclOfSholdMTFivePInComp" And serverColName = "MemberName" Then
                                    row.Item("MemberName") = labelName
                                End If
                                If Sheet.Name = "DisclOfPreproducingProperties" And serverColName = "MemberName" Then
                                    row.Item("MemberName") = labelName
                                End If

                                ' This advances j only for columns that were mapped, keeping the
                                ' sheet and table columns aligned.
                                j = j + 1
                            End If
                        Next
                        ' For share capital, a label cell ending in "*" keeps its marker. When the
                        ' mapped name ends in OPENING or CLOSING, the raw cell text with quotes
                        ' restored is used. Any other name gets " *" appended, so "X" becomes "X
                        ' *". ElementName is then set again after the column loop.
                        If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                            If UCase(Microsoft.VisualBasic.Right(cellContent, 1)) = "*" Then
                                If UCase(Microsoft.VisualBasic.Right(labelName, 7)) = "OPENING" Or UCase(Microsoft.VisualBasic.Right(labelName, 7)) = "CLOSING" Then
                                    labelName = Replace(cellContent, "''", "'")
                                Else
                                    labelName = labelName & " *"
                                End If
                            End If
                            row.Item("ElementName") = labelName
                        End If
                        ' The sheet-specific assignments below run after all columns are mapped.
                        ' They overwrite whatever cell value went into ElementName or MemberName
                        ' with the row label. If the table has no such column, the assignment
                        ' throws and the import rolls back.
                        If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                            row.Item("ElementName") = labelName
                        End If
                        If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DisclOfPreproducingProperties" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "Classification Of Inventories" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DetailOfContingentLiabilities" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DetOfManufAndTradedGoods" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DetailsOfLeasesTables" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DisclOfPrimaryReportableSeg" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "StatementOfChangesInReserves" Then
                            row.Item("MemberName") = labelName
                        End If
                        If Sheet.Name = "Leases" Then
                            row.Item("MemberName") = labelName
                        End If

                        ' The new row is Added, so Update turns it into an INSERT. Rows that were
                        ' loaded by Fill stay Unchanged.
                        dt.Rows.Add(row)
                    End If
                End If
            Else
                ' When an Abstract label is reached, the progress text is cleared before leaving
                ' the loop. The rows added so far are still saved below.
                Label2.Text = ""
                Exit For
            End If
        Next
        ' The builder generates the adapter's INSERT from its select statement. Only inserts are
        ' needed, because every row this method changes was added.
        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(DtAdp)
        ' Update sends one INSERT per added row, still inside the open transaction.
        DtAdp.Update(dt)
        ' The commit happens only after every insert has succeeded. It makes the delete and the
        ' new rows visible together.
        tx.Commit()
        Catch
            ' Any failure, from reading the sheet through the inserts, undoes the delete too. The
            ' exception is rethrown to the caller.
            tx.Rollback()
            Throw
        End Try
        ' This is reached only after a commit, because the Catch rethrows.
        blnUploadStatus = True
    End Sub

End Class
