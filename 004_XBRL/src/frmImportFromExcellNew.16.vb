' Replaces one company's rows in a SQL Server table with values read from a block of cells on the
' Excel worksheet held in Sheet. Everything runs inside one transaction on the shared DRALETIX
' connection. It first deletes the rows for the current company, year and report type. It then
' loads the table's column layout with a matching select and builds one DataRow per labelled sheet
' row, placing cell values into DataTable columns by position. Finally it inserts those rows
' through a command builder and commits. It depends on DRALETIX state (connection, company, year,
' report type, label definitions) and on the form's Sheet and Label2, and sets blnUploadStatus
' only on success.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Text
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form


#Region " Upload Value from Excel to Database "

    ''' <summary>
    ''' Imports one table block. Row labels are read from column intHeaderCol and column headers
    ''' from row intRowHeader. Data is read from rows intRowIndex onward and columns intColumnIndex
    ''' through intLastCol. intLastRow of 0 means read until the first blank label or the end of the
    ''' sheet. Any exception rolls back and is rethrown to the caller.
    ''' </summary>
    Public Sub ImportCYDetailsOfTable(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)

        Dim adp As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dtDetail As DataTable = New DataTable

        ' The shared connection is reopened only when it is closed or broken, so a connection that
        ' is already open is reused as is. BeginTransaction below needs an open connection.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' The delete and the later inserts both use this transaction, so a failure in either
        ' leaves the table unchanged.
        Dim tx As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Try

        ' Shows progress on the form while the import runs. It is cleared when the first blank
        ' label ends the row loop.
        Label2.Text = "Importing Data " & strTableName & ".........."

        ' The table name cannot be passed as a parameter, so it is concatenated inside brackets,
        ' while the key values are passed as parameters. YearDetail and FY both receive strFY, and
        ' Nothing becomes an empty string.
        DRALETIX.StrSql = "Delete From [" & strTableName & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tx)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        ' Picks the column list for the select. The adapter's DataTable takes its column order
        ' from this list, and both the positional index k and the generated INSERT depend on that
        ' order. For each named table the first four columns are CompanyID, FY, YearDetail and
        ' ReportType in some order, so data columns start at index 4.
        If strTableName = "NotesInvestmentInAssociatesDisclosureFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, MethodOfAccountingUsed, NameOfAssociate, CountryOfIncorporationOrResidenceAssociate, CINOfAssociateEntity, PANOfAssociateEntity, NameOfAssociateForWhichReportingDateIsDifferent, CINOfAssociateEntityWhoseReportingDateIsDifferent, PANOfAssociateEntityWhoseReportingDateIsDifferent, LatestAuditedBalanceSheetDate, WhetherAssociateHasBeenConsideredInConsolidation, ReasonWhyAssociateIsNotConsolidated, DescriptionOfAssociates, DescriptionOfProportionOfOwnershipInterest, DescriptionOfProportionOfVotingPower, AmountOfInvestmentInAssociate, NumberOfSharesHeldOfAssociate,EndOfReportingPeriodOfFinancialStatementsOfAssociatesIfEndOfReportingPeriodIsDifferentFromEntitysEndOfReportingPeriod, DescriptionHowThereIsSignificantInfluenceInAssociate,NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetAssociate, ProfitLossForYearAssociate, ProfitLossForYearAssociateConsideredInConsolidation,ProfitLossForYearAssociateNotConsideredInConsolidation, DescriptionOfFactDifferentAccountingPoliciesUsedForAssociate, DescriptionOfDifferencesInAccountingPoliciesUsedByAssociate,DescriptionOfFactThatAssociateIsNotAccountedForUsingEquityMethod, GoodwillOrCapitalReserveIncludedInCarryingAmountOfInvestmentInAssociate,ShareOfContingentLiabilitiesOfAssociatesIncurredJointlyWithOtherInvestors, ShareOfContingentLiabilitiesInRelationToCapitalCommitmentsOfAssociatesIncurredJointlyWithOtherInvestors,ContingentLiabilitiesOfAssociatesForWhichEntityIsSeverallyLiable, ShareOfExtraordinaryItemsOfAssociates, ShareOfPriorPeriodItemsOfAssociates From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "DetailsOfClassesOfShareCapitalFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, ElementName, EquityShares1Member, EquityShares2Member, EquityShares3Member, EquityShares4Member, EquityShares5Member, " & _
                    " EquityShares6Member, EquityShares7Member, EquityShares8Member, EquityShares9Member, EquityShares10Member, PreferenceShares1Member, PreferenceShares2Member, " & _
                    " PreferenceShares3Member, PreferenceShares4Member, PreferenceShares5Member, PreferenceShares6Member, PreferenceShares7Member, PreferenceShares8Member, " & _
                    " PreferenceShares9Member, PreferenceShares10Member From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "DetailsOfShareHoldingFivePercentFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, MemberName, ClassesOfShareCapitalAxis, TypeOfShare, NameOfShareholder, CINOfShareholder, PANOfShareholder, CountryOfIncorporationOrResidenceOfShareholder, NumberOfSharesHeldInCompany, PercentageOfShareholdingInCompany  From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, ClassificationBasedOnTimePeriodAxis, ClassificationOfBorrowingsAxis, SubclassificationOfBorrowingsAxis, Borrowings, NatureOfSecurity, " & _
                            " DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesThoughSuchSecurity, AggregateAmountOfLoansGuaranteedByDirectors, " & _
                            " AggregateAmountOfLoansGuaranteedByOthers, ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue, TermsOfRepaymentOfTermLoansAndOtherLoans, " & _
                            " BeginningDateOfContinuingDefaultForBorrowings, OutstandingAmountOfContinuingDefaultPrincipal, OutstandingAmountOfContinuingDefaultInterest From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12" Then
            DRALETIX.StrSql = "SELECT CompanyID, FY, YearDetail, ReportType, ElementName, LongTermMember, ShortTermMember From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesSubclassificationFY12-DetailProducingProertiesFY12" Then
            DRALETIX.StrSql = "SELECT CompanyID, FY, YearDetail, ReportType, MemberName, [ProducingProperties-Opening], TransferFromPreproducingProperties, DepletionProducingProperties, OtherAdjustmentsProducingProperties, ChangesInProducingProperties, [ProducingProperties-Closing] From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesSubclassificationFY12-LoansAndAdvancesFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, ClassificationBasedOnTimePeriodMember, MemberName, ClassificationOfAssetsBasedOnSecurityMember, LoansAndAdvancesGross, " & _
                " AllowanceForBadAndDoubtfulLoansAndAdvances, LoansAndAdvances, DetailsOfLoansAndAdvancesToRelatedParties, NatureOfOtherLoansAndAdvances, LoansAndAdvancesDueByDirectors, " & _
                " LoansAndAdvancesDueByOtherOfficers, LoansAndAdvancesDueByOthers, LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
                " LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector " & _
                " From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "Notes ResurveAndSurplus - ChangesInReserveFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, MemberName, [Reserves-Opening], ProfitLossForPeriod, OtherAdditionsToReserves, AdditionsToReserves, SecuritiesPremiumAdjustedBonusShares, " & _
                            " SecuritiesPremiumAdjustedWritingOffPreliminaryExpenses, SecuritiesPremiumAdjustedWritingOffDiscountExpensesIssueSharesDebentures, " & _
                            " SecuritiesPremiumAdjustedPremiumPayableRedemptionPreferenceSharesDebentures, SecuritiesPremiumAdjustedPurchaseOwnSharesOtherSecuritiesUnderSection68, " & _
                            " OtherUtilisationOfSecuritiesPremiumIfPermitted, OtherDeductionsToReserves, DeductionsToReserves, InterimEquityDividendAppropriation, InterimPreferredDividendAppropriation, " & _
                            " InterimSpecialDividendAppropriation, InterimDividendAppropriation, FinalEquityDividendAppropriation, FinalPreferredDividendAppropriation, FinalSpecialDividendAppropriation, FinalDividendAppropriation, " & _
                            " DividendAppropriation, EquityDividendTaxAppropriation, PreferredDividendTaxAppropriation, DividendTaxAppropriation, OtherAppropriations, TransferToGeneralReserve, " & _
                            " AppropriationsForDividendDividendTaxAndGeneralReserve, AppropriationTowardsBonusShares, ChangesInReserves, [Reserves-Closing], DescriptionOfNatureAndPurposeOfOtherReserves, " & _
                            " VenturersShareOfPostAcquisitionReservesOfJointlyControlledEnterprise, DisclosureOfDetailsOfTransferToCapitalRedemptionReserveOnAccountOfCompanyPurchasesOfOwnShares From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, MemberName, NatureOfSecondaryReportableSegment, RevenueSecondaryReportableSegment,  " & _
                        " RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReportableSegment, " & _
                        " RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterpriseSecondaryReportableSegment, SegmentResultSecondaryReportableSegment, " & _
                        " AssetsSecondaryReportableSegment, LiabilitiesSecondaryReportableSegment, CostIncurredToAcquireTangibleAssetsSecondaryReportableSegment, " & _
                        " CostIncurredToAcquireIntangibleAssetsSecondaryReportableSegment, CostIncurredToAcquireTangibleAndIntangibleAssetsSecondaryReportableSegment, " & _
                        " DepreciationAndAmortisationExpenseSecondaryReportableSegment, NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResultsSecondaryReportableSegment, " & _
                        " CashFlowsFromUsedInOperatingActivitiesSecondaryReportableSegment, CashFlowsFromUsedInInvestingActivitiesSecondaryReportableSegment, " & _
                        " CashFlowsFromUsedInFinancingActivitiesSecondaryReportableSegment, DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentSecondaryReportableSegment, " & _
                        " DescriptionOfMaterialReconcilingItemsSecondaryReportableSegment, DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS16BorrowingCostSecondaryReportableSegment, " & _
                        " DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReportableSegment From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, DescriptionOfRevenueFromExternalCustomersBasedOnCustomerLocation, RevenueFromExternalCustomers From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, DescriptionOfSegmentAssetsBasedOnLocationOfAssets, SegmentAssetsBasedOnLocationOfAssets, CostIncurredToAcquireTangibleAssetsBasedOnLocationOfAssets, CostIncurredToAcquireIntangibleAssetsBasedOnLocationOfAssets, CostIncurredToAcquireTangibleAndIntangibleAssetsBasedOnLocationOfAssets From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        ElseIf strTableName = "Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12" Then
            DRALETIX.StrSql = "SELECT CompanyID, FY, YearDetail, ReportType, MemberName, MinimumOperatingLeasePaymentsReceivable  From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "DetailsOfImpairmentLossRecognisedOrReversedFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, IndividualAssetsOrCashGeneratingUnitsAxis, ClassesOfAssetsAxis, MemberName, " & _
                            " ExplanationOfMainEventsAndCircumstancesThatLedToRecognitionOfImpairmentLossesAndReversalsOfImpairmentLosses, ImpairmentLoss, ReversalOfImpairmentLoss, NatureOfAsset, " & _
                            " DescriptionOfCashGeneratingUnit, DescriptionOfCurrentAndFormerWayOfAggregatingAssetsWhereThereHasBeenChangeFromPreviousYearAndAlsoReasonsForChangeTextBlock, " & _
                            " DisclosureOfWhetherRecoverableAmountOfAssetIsNetSellingPriceOrItsValueInUse, DisclosureOfBasisUsedToDetermineNetSellingPriceIfRecoverableAmountIsNetSellingPrice, " & _
                            " DiscountRateInCurrentEstimateOfValueInUse, DiscountRateInPreviousEstimateOfValueInUse  From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, FormOfJointVenture, DescriptionOfInterestInSignificantJointVenture, ProportionOfOwnershipInterestInJointlyControlledEntity, NumberOfSharesHeldOfJointVenture,AmountOfInvestmentInJointVenture, NameOfJointlyControlledEntity, CountryOfIncorporationOrResidenceOfJointlyControlledEntity, CINOfJointVenturer, PANOfJointVenturer, CINOfJointVenturerWhoseReportingDateIsDifferent, PANOfJointVenturerWhoseReportingDateIsDifferent, LatestAuditedBalanceSheetDate, WhetherJointVentureHasBeenConsideredInConsolidation, " & _
                            " ReasonWhyJointVentureIsNotConsolidated, NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetJointVenture, ProfitLossForYearJointVenture, ProfitLossForYearJointVentureConsideredInConsolidation, ProfitLossForYearJointVentureNotConsideredInConsolidation " & _
                            " From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "DisclosureOfNumberAndWeightedAverageExerciseFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, NumberOfStockOptionsInEmployeeSharebasedPaymentArrangement, WeightedAverageExercisePriceOfStockOptionsInEmployeeSharebasedPaymentArrangement From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        ElseIf strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, DescriptionOfRawMaterialsCategory, RawMaterialsConsumed From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, DescriptionOfGoodsPurchased, GoodsPurchased From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, DescriptionOfFinishedGoods, AmountOfSales, AmountOfClosingInventory, AmountOfOpeningInventory From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfWorkInProgressFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, DescriptionOfWorkInProgress, WorkInProgress From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, DescriptionOfTradedGoods, AmountOfPurchasesOfTradedGoods, AmountOfSalesOfTradedGoods From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, ReportType, YearDetail, MemberName, SubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis, ValueConsumed, PercentageOfConsumption From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "DetailsAuditorFY12" Then
            DRALETIX.StrSql = "Select CompanyID, FY, YearDetail, ReportType, CategoryOfAuditor, NameOfAuditFirm, NameOfAuditorSigningReport, FirmsRegistrationNumberOfAuditFirm, MembershipNumberOfAuditor, AddressOfAuditors, PermanentAccountNumberOfAuditorOrAuditorsFirm, SRNOfFormADT1, DateOfSigningAuditReportByAuditors, DateOfSigningOfBalanceSheetByAuditors  From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ElseIf strTableName = "SecretarialAuditReport-SignatoriesOfSecretarialAuditReport" Then
            DRALETIX.StrSql = "Select CompanyID,FY,YearDetail,ReportType,CategoryOfSecretarialAuditor, NameOfSecretarialAuditFirm,NameOfSecretarialAuditorSigningReport, FirmsRegistrationNumberOfSecretarialAuditFirm, MembershipNumberOfSecretarialAuditor,CertificateOfPracticeNumberOfSecretarialAuditor, AddressOfSecretarialAuditors,PermanentAccountNumberOfSecretarialAuditorOrSecretarialAuditorsFirm ,DateOfSigningSecretarialAuditReport  From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Else
            ' Any table not named above is read with all of its columns, in the table's own column
            ' order.
            DRALETIX.StrSql = "Select * From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        End If

        ' The select returns the existing rows for the same key, which the delete has just
        ' removed. The fill therefore mainly supplies the schema that new rows are built on.
        adp = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' A command on a connection with a pending local transaction must carry that transaction,
        ' or SqlClient refuses to execute it.
        adp.SelectCommand.Transaction = tx
        adp.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        adp.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        ' The DataSet table is named after strTableName, so the lookup below finds the same table.
        adp.Fill(ds, strTableName)

        dtDetail = ds.Tables(strTableName)

        Dim drow As DataRow
        Dim k, j As Integer
        Dim strElementName, strCellText, strLastColHeaderText, strColumnName As String
        Dim Lrowindex As Integer

        Dim intTotalRows As Integer = 0

        ' A positive intLastRow bounds the loop. Otherwise it runs up to the sheet's full row
        ' count and normally stops at the first blank label.
        If intLastRow > 0 Then
            intTotalRows = intLastRow
        Else
            intTotalRows = Sheet.Rows.Count
        End If
        Dim intTotalCols As Integer = intLastCol
        ' Each sheet row with a non-empty label becomes at most one new DataRow. Rows whose
        ' element name is an abstract or text block add nothing but do not stop the loop.
        For Lrowindex = intRowIndex To intTotalRows
            Dim blnAbstractText As Boolean = False
            ' The label is read with Text, the value as displayed in Excel, and trimmed before the
            ' lookup.
            strCellText = Trim(DirectCast(Sheet.Cells(Lrowindex, intHeaderCol), Excel.Range).Text.ToString)
            ' Single quotes are doubled so the label can sit inside the quoted DataTable.Select
            ' filter. They are undoubled again wherever the label text itself becomes
            ' strElementName.
            strCellText = Replace(strCellText, "'", "''")
            ' An empty label marks the end of the block. Rows below it are never read, even when
            ' intLastRow lies further down.
            If Not strCellText = "" Then
                ' Maps the displayed label to its element name using the first matching
                ' StandardLabel. When there is no match, the label itself, with its quotes
                ' restored, is used as the element name.
                If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strCellText.Trim & "'").Length > 0 Then
                    strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strCellText.Trim & "'")(0).Item("ElementName")
                Else
                    strElementName = Replace(strCellText, "''", "'").Trim
                End If
                ' Case-insensitive suffix test. For example, "BorrowingsAbstract" ends in ABSTRACT
                ' and is skipped, while "Borrowings" yields a row. Only rows that pass fill the
                ' key columns and data columns.
                If UCase(Microsoft.VisualBasic.Right(strElementName, 8)) <> "ABSTRACT" And UCase(Microsoft.VisualBasic.Right(strElementName, 9)) <> "TEXTBLOCK" Then
                    'Abstract match
                    If blnAbstractText = False Then
                        ' The key columns are set from the same DRALETIX values the delete used,
                        ' so the inserted rows replace exactly the deleted set.
                        drow = dtDetail.NewRow()
                        drow("CompanyID") = DRALETIX.intCompanyID
                        drow("FY") = DRALETIX.strFY
                        drow("YearDetail") = DRALETIX.strFY
                        drow("ReportType") = DRALETIX.intNatureOfReport
                        ' introw is the header row used for each column. It changes only for the
                        ' reserves table.
                        Dim introw As Integer = intRowHeader
                        ' Tables in this list start data at DataTable column 4, straight after the
                        ' four key columns. Every other table starts at column 5.
                        If strTableName = "SecretarialAuditReport-SignatoriesOfSecretarialAuditReport" Or strTableName = "NotesInvestmentInAssociatesDisclosureFY12" Or strTableName = "NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12" Or strTableName = "DetailsOfClassesOfShareCapitalFY12" Or strTableName = "DetailsOfShareHoldingFivePercentFY12" Or strTableName = "NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12" Or strTableName = "NotesConsolidatedFinancialStatementsDiscloserFY12" Or strTableName = "NotesConsolidatedFinancialStatementsAddInfo" Or strTableName = "NotesSubclassificationFY12-DetailProducingProertiesFY12" Or strTableName = "DisclosureOfNumberAndWeightedAverageExerciseFY12" Or strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12" Or strTableName = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" Or strTableName = "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12" Or strTableName = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" Or strTableName = "NotesAdditionalInformationDetailsOfWorkInProgressFY12" Or strTableName = "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12" Or strTableName = "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12" Or strTableName = "DetailsAuditorFY12" Or strTableName = "NotesSubclassificationFY12-LoansAndAdvancesFY12" Or strTableName = "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12" Or strTableName = "DetailsOfImpairmentLossRecognisedOrReversedFY12" Or strTableName = "Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12" Or strTableName = "Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12" Or strTableName = "Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12" Or strTableName = "Notes ResurveAndSurplus - ChangesInReserveFY12" Then
                            k = 4
                        Else
                            ' For the remaining tables, the first five columns of the select *
                            ' result are not filled from sheet cells by position.
                            k = 5
                        End If

                        ' k is the DataTable column index and is reset for every sheet row. It
                        ' advances by one for each sheet column that is not skipped. For example,
                        ' with intColumnIndex = 2 and k starting at 4, sheet column 2 fills column
                        ' 4, column 3 fills column 5, and so on. If the sheet has more columns
                        ' than the table, Columns.Item throws and the whole import rolls back.
                        For j = intColumnIndex To intTotalCols
                            Dim blnCurrentYear As Boolean = False

                            ' For the reserves table, sheet columns 2 and 3 take their header from
                            ' the row above intRowHeader. All other columns use intRowHeader.
                            If strTableName = "Notes ResurveAndSurplus - ChangesInReserveFY12" Then
                                If j = 2 Or j = 3 Then
                                    introw = intRowHeader - 1
                                Else
                                    introw = intRowHeader
                                End If
                            End If
                            ' The header text is read for each column and mapped to an element
                            ' name when the label table knows it.
                            strLastColHeaderText = Trim(DirectCast(Sheet.Cells(introw, j), Excel.Range).Text.ToString)
                            ' The character class keeps only letters, digits and the caret, so
                            ' "Profit / Loss" becomes "ProfitLoss" before the lookup.
                            strLastColHeaderText = System.Text.RegularExpressions.Regex.Replace(strLastColHeaderText, "[^A-Z^a-z^0-9]", "")
                            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLastColHeaderText.Trim & "'").Length > 0 Then
                                strLastColHeaderText = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLastColHeaderText.Trim & "'")(0).Item("ElementName")
                            Else
                                strLastColHeaderText = strLastColHeaderText.Trim
                            End If
                            ' On these sheets the listed columns are skipped entirely. k does not
                            ' advance, so the next sheet column fills the DataTable column the
                            ' skipped one would have taken.
                            If Sheet.Name = "Subsidiary Information" And j = 33 Or Sheet.Name = "Subsidiary Information" And j = 34 Then
                                blnCurrentYear = True
                            End If
                            If Sheet.Name = "NoncurrentInvestments" And j = 11 Then
                                blnCurrentYear = True
                            End If
                            If Sheet.Name = "CurrentInvestments" And j = 11 Then
                                blnCurrentYear = True
                            End If
                            ' Only non-skipped columns write a value and advance k.
                            If blnCurrentYear = False Then
                                ' The target column is chosen by position, not by header. The
                                ' header comparison below only changes which fallbacks apply,
                                ' because a match means both names are the same.
                                strColumnName = dtDetail.Columns.Item(k).ColumnName
                                If strLastColHeaderText = strColumnName Then
                                    ' The displayed text is stored first. On the named sheets, an
                                    ' empty display text is then replaced by the cell's raw value
                                    ' when the cell has one.
                                    drow(strLastColHeaderText) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Text.ToString
                                    If Sheet.Name = "Loans And Advances" And drow(strLastColHeaderText) = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strLastColHeaderText) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "DetailsOfBorrowings" And drow(strLastColHeaderText) = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strLastColHeaderText) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "DisclOfSholdMTFivePInComp" And drow(strLastColHeaderText) = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strLastColHeaderText) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "DisclOfClassesOfShareCapital" And drow(strLastColHeaderText) = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strLastColHeaderText) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    ' This branch and the next five sheet checks apply the same
                                    ' raw-value fallback. Here the column is addressed by
                                    ' strColumnName, which is equal to the header text in this
                                    ' branch.
                                    If Sheet.Name = "StatementOfChangesInReserves" And drow(strColumnName) = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                Else
                                    ' When the header does not match, the position still decides
                                    ' the column. An ElementName column receives the row's element
                                    ' name instead of the cell text.
                                    If strColumnName = "ElementName" Then
                                        drow(strColumnName) = strElementName
                                    Else
                                        drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Text.ToString
                                    End If
                                    ' The same empty-text fallback as in the matched branch.
                                    ' NoncurrentInvestments gets this fallback only when its
                                    ' header does not match.
                                    If Sheet.Name = "Loans And Advances" And drow(strColumnName).ToString = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "DetailsOfBorrowings" And drow(strColumnName).ToString = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "DisclOfSholdMTFivePInComp" And drow(strColumnName).ToString = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "DisclOfClassesOfShareCapital" And drow(strColumnName).ToString = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "StatementOfChangesInReserves" And drow(strColumnName).ToString = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                    If Sheet.Name = "NoncurrentInvestments" And drow(strColumnName).ToString = "" Then
                                        If Not IsNothing(Sheet.Cells(Lrowindex, j).Value) Then
                                            drow(strColumnName) = DirectCast(Sheet.Cells(Lrowindex, j), Excel.Range).Value.ToString
                                        End If
                                    End If
                                End If
                                ' On these sheets, a MemberName column reached by position is
                                ' overwritten with the row's element name rather than the cell
                                ' contents.
                                If Sheet.Name = "DisclOfSholdMTFivePInComp" And strColumnName = "MemberName" Then
                                    drow("MemberName") = strElementName
                                End If
                                If Sheet.Name = "DisclOfPreproducingProperties" And strColumnName = "MemberName" Then
                                    drow("MemberName") = strElementName
                                End If

                                ' k advances only for columns that were written, which keeps sheet
                                ' columns and DataTable columns in step.
                                k = k + 1
                            End If
                        Next

                        ' On the share capital sheet, the ElementName column is always set here
                        ' after the column loop, overriding anything written by position.
                        If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                            ' A trailing asterisk on the label is kept. Opening and closing
                            ' elements use the original label text with its quotes undoubled, and
                            ' all other elements get " *" appended. For example, a label ending in
                            ' "*" that maps to "NumberOfShares" is stored as "NumberOfShares *".
                            If UCase(Microsoft.VisualBasic.Right(strCellText, 1)) = "*" Then
                                If UCase(Microsoft.VisualBasic.Right(strElementName, 7)) = "OPENING" Or UCase(Microsoft.VisualBasic.Right(strElementName, 7)) = "CLOSING" Then
                                    strElementName = Replace(strCellText, "''", "'")
                                Else
                                    strElementName = strElementName & " *"
                                End If
                            End If
                            drow("ElementName") = strElementName
                        End If

                        ' On this sheet, three member columns are filled from fixed offsets. The
                        ' element name goes to the time-period member, and the next two label
                        ' columns are stripped to letters, digits and caret. These values override
                        ' anything the column loop wrote to the same columns.
                        If Sheet.Name = "Loans And Advances" Then
                            drow("ClassificationBasedOnTimePeriodMember") = strElementName
                            Dim strMemberName = Trim(DirectCast(Sheet.Cells(Lrowindex, intHeaderCol + 1), Excel.Range).Text.ToString)
                            strMemberName = System.Text.RegularExpressions.Regex.Replace(strMemberName, "[^A-Z^a-z^0-9]", "")
                            drow("MemberName") = strMemberName
                            Dim strMember = Trim(DirectCast(Sheet.Cells(Lrowindex, intHeaderCol + 2), Excel.Range).Text.ToString)
                            strMember = System.Text.RegularExpressions.Regex.Replace(strMember, "[^A-Z^a-z^0-9]", "")
                            drow("ClassificationOfAssetsBasedOnSecurityMember") = strMember
                        End If
                        ' The following sheet checks write the row's element name into ElementName
                        ' or MemberName after the column loop, so it wins over any cell value
                        ' placed there by position.
                        If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                            drow("ElementName") = strElementName
                        End If

                        If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DisclOfPreproducingProperties" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "Classification Of Inventories" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DetailOfContingentLiabilities" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DetOfManufAndTradedGoods" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DetailsOfLeasesTables" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DisclOfPrimaryReportableSeg" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                            drow("MemberName") = strElementName
                        End If
                        If Sheet.Name = "StatementOfChangesInReserves" Then
                            drow("MemberName") = strElementName
                        End If

                        If Sheet.Name = "Leases" Then
                            drow("MemberName") = strElementName
                        End If
                        ' The row is added in Added state, which is what makes the later Update
                        ' send an INSERT for it.
                        dtDetail.Rows.Add(drow)

                    End If
                End If

            Else
                ' Clearing the label and leaving the loop is the normal end of a block whose label
                ' column is terminated by a blank cell.
                Label2.Text = ""
                Exit For
            End If
        Next

        ' The builder derives the INSERT from the select text chosen above. Only the listed
        ' columns, or all columns for select *, are inserted.
        Dim cb1 As SqlClient.SqlCommandBuilder = New SqlClient.SqlCommandBuilder(adp)

        ' All rows are new, so this issues one INSERT per row. The delete above and these
        ' inserts share one transaction, so an exception anywhere before the commit rolls back
        ' and the old rows remain.
        adp.Update(dtDetail)
        ' Commit is reached only after every INSERT has succeeded.
        tx.Commit()
        Catch
            ' Rolling back undoes the delete as well. Rethrowing leaves blnUploadStatus unset and
            ' lets the caller see the error.
            tx.Rollback()
            Throw
        End Try
        ' Set only after a successful commit, because any failure leaves the method through the
        ' rethrow above.
        blnUploadStatus = True

    End Sub

#End Region

End Class
