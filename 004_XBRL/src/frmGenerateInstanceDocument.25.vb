' Writes the rows of one schedule table into an XBRL instance document as facts, and builds a
' context for each fact from the axis passed in and the row's position. Rows are read for the
' current company, financial year, report type and year detail. A column becomes one element on
' the shared XmlTextWriter when its name, after suffix stripping and renaming, is a non-abstract
' taxonomy element. Some parent tables call the method again for a child table at a given column,
' passing the parent row index, so the child facts appear at that point in the output and continue
' the same tag counter lnTAG. Each written fact is also recorded in dtElementTaging. A runtime
' error closes any open element and abandons the rest of the table after a message.
Imports System.Xml
Imports System.Data.SqlClient

Partial Public Class frmGenerateInstanceDocument
    Inherits Form

    ''' <summary>
    ''' strAxis1 names the taxonomy axis whose prefix is used for every context. strStartElement is
    ''' only handed on to context creation. intRowRef of -1 marks a top-level call; otherwise it is
    ''' the parent row index, used as RelatedID and as the row number in contexts.
    ''' strNatureOfRelatedParty only affects the remuneration rule for related party transactions.
    ''' textWriter and lnTAG are ByRef, so recursive calls write into the same document and continue
    ''' the same tag numbering.
    ''' </summary>
    Private Sub WriteScheduleDetailsWithoutMember(ByVal strTableName As String, ByVal strAxis1 As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = -1, Optional ByVal strNatureOfRelatedParty As String = "")
        ' Any error jumps to L181, which exits the method. Because this leaves both loops, no rows
        ' or columns after the failing one are written.
        On Error GoTo L181
        ' True only between WriteStartElement and WriteEndElement, so the handler knows whether an
        ' element is still open and must be closed to keep the XML nesting balanced.
        Dim blnWriteStartElement As Boolean

        Dim dsAppraisal As New DataSet
        Dim dtAppraisal As New DataTable

        lblStatus2.Text = ""

        ' The shared connection is reopened with strRegConnectionString only when it is closed or
        ' broken, so the recursive calls made inside the column loop reuse the one already open.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' These five tables hold child rows of a parent table, so they are also filtered by
        ' RelatedID, which the recursive calls set to the parent row index j. Other tables take
        ' every row for the company, year, report type and year detail. Ordering by ID fixes both
        ' the order of the facts and the row numbers used in contexts.
        If strTableName = "NotesDetailsNonCurrentInvestmentInPartnershipFY12" Or strTableName = "NotesDetailsCurrentInvestmentInPartnershipFY12" Or strTableName = "NotesDetailsOfRelatedPartyTransactionFY12" Or strTableName = "NotesSubsidiaryInformation-GuaranteeGivenForLoansBorrowedBySubsidiary" Or strTableName = "NotesSubsidiaryInformation-GuaranteeBySubsidiaryForLoansBorrowedByCompany" Then
            StrSql = "Select * From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID And YearDetail = @YearDetail Order by ID"
        Else
            StrSql = "Select * From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail Order by ID"
        End If
        ' The table name is concatenated inside brackets because it cannot be a parameter. The
        ' filter values are passed as parameters.
        Dim cmdAppraisal As New SqlDataAdapter(StrSql, cnDraleTix)
        cmdAppraisal.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' A null FY or year detail is sent as an empty string rather than a null parameter value.
        cmdAppraisal.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdAppraisal.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdAppraisal.SelectCommand.Parameters.AddWithValue("@RelatedID", intRowRef)
        cmdAppraisal.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))

        'Call Fill method to fill dataset with records.
        cmdAppraisal.Fill(dsAppraisal, "strTableName")

        ' The literal name "strTableName" is used both when filling and here, so the result is
        ' stored under and read from a table of that literal name, whichever table was queried.
        dtAppraisal = dsAppraisal.Tables("strTableName")
        Dim drElement As DataRow
        Dim strElement As String = ""
        Dim strElementPrefix As String

        Dim strContextRef As String
        Dim strDimensionContext As String = ""
        ' The axis element's prefix is handed to every context creation. If the axis is not in
        ' dtTaxonomy, the (0) index throws and the handler ends the method before any row is
        ' written.
        Dim strPrefix As String = dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix")
        ' An empty prefix only shows the table name as a diagnostic; processing carries on.
        If strPrefix = "" Then
            MsgBox(strTableName)
        End If


        ' Each row is one instance of the schedule. Its row number for contexts is j+1 at top
        ' level, or the parent's intRowRef+1 in nested calls.
        For j As Integer = 0 To dtAppraisal.Rows.Count - 1
            ' For these three tables, a row whose key field is null or empty is skipped entirely:
            ' a director row without a name, an MSMED row without principal due, or a director/KMP
            ' row without a name.
            If strTableName = "NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector" Then
                If IIf(IsDBNull(dtAppraisal.Rows(j)("NameofDirector")) = True, "", dtAppraisal.Rows(j)("NameofDirector")) = "" Then
                    Continue For
                End If
            End If
            If strTableName = "NotesDetailsMSMEDFY12" Then
                If IIf(IsDBNull(dtAppraisal.Rows(j)("PrincipalDueRemainingUnpaid")) = True, "", dtAppraisal.Rows(j)("PrincipalDueRemainingUnpaid")) = "" Then
                    Continue For
                End If
            End If
            If strTableName = "NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015" Then
                If IIf(IsDBNull(dtAppraisal.Rows(j)("NameOfKeyManagerialPersonnelOrDirector")) = True, "", dtAppraisal.Rows(j)("NameOfKeyManagerialPersonnelOrDirector")) = "" Then
                    Continue For
                End If
            End If
            For k As Integer = 0 To dtAppraisal.Columns.Count - 1

                ' Reset for each column so that a rename made for an earlier column cannot carry
                ' over.
                strElement = ""
                Dim strActualElement As String = dtAppraisal.Columns(k).ColumnName
                ' Period suffixes are stripped to get the taxonomy element name, while
                ' strActualElement keeps the full column name for reading the value and choosing
                ' the period. For example, "ReservesAndSurplus-Opening" loses its 8-character
                ' suffix to give "ReservesAndSurplus". "-Brought Forward" is 16 characters long
                ' and "-Carried to Balance Sheet" is 25.
                If strActualElement.EndsWith("-Opening") Then
                    strElement = strActualElement.Substring(0, strActualElement.Length - 8)
                ElseIf strActualElement.EndsWith("-Closing") Then
                    strElement = strActualElement.Substring(0, strActualElement.Length - 8)
                ElseIf strActualElement.EndsWith("-Brought Forward") Then
                    strElement = strActualElement.Substring(0, strActualElement.Length - 16)
                ElseIf strActualElement.EndsWith("-Carried to Balance Sheet") Then
                    strElement = strActualElement.Substring(0, strActualElement.Length - 25)
                Else
                    strElement = strActualElement
                End If
                ' In the first year of filing, opening balances are not written for the current
                ' year. An "-Opening" column is skipped when strYearDetail equals strFY and the
                ' checkbox is ticked. Opening columns for any other year detail are still written.
                If dtAppraisal.Columns(k).ColumnName.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True Then
                Else


                    ' Columns whose names differ from the taxonomy element are mapped to the full
                    ' element name here. The second rename applies to every table.
                    If dtAppraisal.Columns(k).ColumnName = "DescriptionOfSignificantChange" And strTableName = "NotesDODiscloserFY12" Then
                        strElement = "DescriptionOfSignificantChangeSubsequentToInitialDisclosureInAmountOrTimingOfCashFlowsRelatingToAssetsToBeDisposedOrLiabilitiesToBeSettledAndEventsCausingSuchChange"
                    ElseIf dtAppraisal.Columns(k).ColumnName = "DatesOnWhichSpecialResolutionPassedInGeneralMeetingForContractsArrangements" Then
                        strElement = "DatesOnWhichSpecialResolutionPassedInGeneralMeetingForContractsArrangementsTransactionsWithRelatedPartyRequiredBySection188OfCompaniesAct2013"
                    End If
                    ' Per-table renames and nested schedules. Tables not listed here keep the
                    ' column name as the element name.
                    If strTableName = "DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis" Then

                        If dtAppraisal.Columns(k).ColumnName = "DescriptionOfNatureOfRelatedPartyRelationship" Then
                            strElement = "NatureOfRelatedPartyRelationship"
                        End If
                    ElseIf strTableName = "DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis" Then

                        If dtAppraisal.Columns(k).ColumnName = "DescriptionOfNatureOfRelatedPartyRelationship" Then
                            strElement = "NatureOfRelatedPartyRelationship"
                        End If
                    ElseIf strTableName = "NotesDetailsNonCurrentInvestmentFY12" Then
                        If dtAppraisal.Columns(k).ColumnName = "NatureOfNoncurrentInvestmentMadeInBodyCorporate" Then
                            strElement = "NumberOfSharesOfNoncurrentInvestmentMadeInBodyCorporate"
                        ElseIf dtAppraisal.Columns(k).ColumnName = "BasisOfValuationForNoncurrentInvestmentsCarriedAtOtherThanAtCost" Then
                            ' On reaching this column, the child partnership rows for parent row j
                            ' are written first, at this point in the output. The column itself
                            ' then goes through the taxonomy check below like any other. The same
                            ' axis, decimals and year detail are passed down, and j becomes the
                            ' child's RelatedID and its row number in contexts.
                            WriteScheduleDetailsWithoutMember("NotesDetailsNonCurrentInvestmentInPartnershipFY12", strAxis1, textWriter, lnTAG, strDecimals, "DetailsOfNoncurrentInvestmentMadeInPartnershipFirmsAbstract", strYearDetail, j)
                        End If

                    ElseIf strTableName = "NotesDetailsCurrentInvestmentFY12" Then

                        If dtAppraisal.Columns(k).ColumnName = "NatureOfCurrentInvestmentMadeInBodyCorporate" Then
                            strElement = "NumberOfSharesOfCurrentInvestmentMadeInBodyCorporate"
                        ElseIf dtAppraisal.Columns(k).ColumnName = "DetailsOfCurrentInvestmentsMadeInBodyCorporateWhichArePartlyPaid" Then
                            WriteScheduleDetailsWithoutMember("NotesDetailsCurrentInvestmentInPartnershipFY12", strAxis1, textWriter, lnTAG, strDecimals, "DetailsOfCurrentInvestmentMadeInPartnershipFirmsAbstract", strYearDetail, j)
                        End If
                    ElseIf strTableName = "NotesDetailsOfRelatedPartyFY12" Then
                        If dtAppraisal.Columns(k).ColumnName = "RelatedPartyTransactionsAbstract" Then
                            WriteScheduleDetailsWithoutMember("NotesDetailsOfRelatedPartyTransactionFY12", strAxis1, textWriter, lnTAG, strDecimals, "DisclosureOfRelationshipAndTransactionsBetweenRelatedPartiesTable", strYearDetail, j, IIf(IsDBNull(dtAppraisal.Rows(j)("DescriptionOfNatureOfRelatedPartyRelationship")) = True, "", dtAppraisal.Rows(j)("DescriptionOfNatureOfRelatedPartyRelationship")).ToString)
                        End If
                    ElseIf strTableName = "NoteSubsidiaryInformationFY12" Then

                    End If


                    ' A column with no matching taxonomy element produces nothing. The same filter
                    ' is evaluated again in the following lines rather than being cached.
                    If dtTaxonomy.Select("ElementName ='" & strElement & "'").Length <> 0 Then
                        strElementPrefix = dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("Prefix")
                        If strElementPrefix = "" Then
                            MsgBox(strTableName & ":" & strElement)
                        End If
                        ' Abstract elements are headings only, so no fact is written for them.
                        If dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("Abstract").ToString.ToLower() <> "true" Then
                            Dim intMandatoryRow As Integer = dtMandatory.Select("ElementName='" & strElement & "'").Length
                            Select Case strElement
                                ' For these identifier and date elements, a null or empty value
                                ' means the fact is left out entirely rather than written as an
                                ' empty element.
                                Case "LatestAuditedBalanceSheetDate", "SectorInWhichProjectIsCovered", "PANOfOffender", "CINOfOffender", "DatesOfApprovalOfMaterialContractsArrangementsTransactionsWithRelatedPartyByBoard", "DatesOfApprovalOfContractsArrangementsTransactionsWithRelatedPartyByBoard", "", "DescriptionOfNatureOfRelatedPartyRelationship", "SRNOfFormADT1", "DateOfBirthOfKeyManagerialPersonnelOrDirector", "DatesOnWhichSpecialResolutionPassedInGeneralMeetingForContractsArrangementsTransactionsWithRelatedPartyRequiredBySection188OfCompaniesAct2013", "CINOfAssociateWhichIsYetToCommenceOperations", "PANOfAssociateWhichIsYetToCommenceOperations", "CINOfAssociateLiquidatedOrSoldDuringYear", "PANOfAssociateLiquidatedOrSoldDuringYear", "CINOfJointVentureWhichIsYetToCommenceOperations", "PANOfJointVentureWhichIsYetToCommenceOperations", "CINOfJointVentureLiquidatedOrSoldDuringYear", "PANOfJointVentureLiquidatedOrSoldDuringYear", "CINOfSubsidiaryCompanyWhichIsYetToCommenceOperations", "PANOfSubsidiaryCompanyWhichIsYetToCommenceOperations", "CINOfSubsidiaryCompanyLiquidatedOrSoldDuringYear", "PANOfSubsidiaryCompanyLiquidatedOrSoldDuringYear", "PermanentAccountNumberOfKeyManagerialPersonnelOrDirector", "DirectorIdentificationNumberOfKeyManagerialPersonnelOrDirector", "PermanentAccountNumberOfChiefFinancialOfficer", "DateOfSigningOfFinancialStatementsByChiefFinancialOfficer", "NICCodeOfProductOrService", "CINOfCompany", "PermanentAccountNumberOfSecretarialAuditorOrSecretarialAuditorsFirm", "DateOfSigningSecretarialAuditReport", "EarliestDateOfRedemption", "DateToWhichCapitalOfPartnershipFirmRelates", "DateOfInitialDisclosureEventInCaseOfDiscontinuedOperations", "EndOfReportingPeriodOfFinancialStatementsOfAssociatesIfEndOfReportingPeriodIsDifferentFromEntitysEndOfReportingPeriod", "PANOfAssociateEntityWhoseReportingDateIsDifferent", "CINOfMicroSmallAndMediumEnterprise", "CINOfRelatedParty", "PermanentAccountNumberOfRelatedParty", "CINOfAmalgamatingCompany", "CINOfAssociateEntity", "PANOfAssociateEntity", "CINOfAssociateEntityWhoseReportingDateIsDifferent", "CINOfJointVenturer", "PANOfJointVenturer", "CINOfJointVenturerWhoseReportingDateIsDifferent", "PANOfJointVenturerWhoseReportingDateIsDifferent", "CINOfSubsidiaryCompany", "PANOfSubsidiaryCompany", "SRNOfFilingOfBalanceSheetBySubsidiary"
                                    If IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement)) = "" Then Continue For
                                ' These subsidiary elements take no action here, so they are
                                ' written even when empty.
                                Case "NameOfSubsidiary", "CountryOfIncorporationOrResidenceOfSubsidiary", "SectionUnderWhichCompanyBecameSubsidiary", "WhetherSubsidiaryHasFiledBalanceSheet", "WhetherFinancialYearOfSubsidiaryDifferentFromFinancialYearOfHoldingCompany", "StartDateOfAccountingPeriodOfSubsidiary", "EndDateOfAccountingPeriodOfSubsidiary", "PercentageOfShareHoldingInSubsidiary", "ReportingCurrencyOfSubsidiary", "ExchangeRateAsApplicableForSubsidiary", "ShareCapitalOfSubsidiary", "ReservesAndSurplusOfSubsidiary", "TotalAssetsOfSubsidiary", "TotalLiabilitiesOfSubsidiary", "InvestmentOfSubsidiary", "ProfitBeforeTaxOfSubsidiary", "ProvisionForTaxOfSubsidiary", "ProfitAfterTaxOfSubsidiary", "ProposedDividendOfSubsidiary"

                            End Select
                            ' Related party transaction amounts are left out when Val gives 0.
                            ' That covers null, "" and text that does not start with a number. For
                            ' example, "NA" gives 0 and is skipped, while "12,500" gives 12
                            ' because Val stops at the comma.
                            If strTableName = "NotesDetailsOfRelatedPartyTransactionFY12" Then
                                Select Case strElement
                                    Case "PurchasesOfGoodsRelatedPartyTransactions", "RevenueFromSaleOfGoodsRelatedPartyTransactions", "PurchasesOfTangibleAssetsRelatedPartyTransactions", "SalesOfTangibleAssetsRelatedPartyTransactions", "ServicesReceivedRelatedPartyTransactions", "RevenueFromRenderingOfServicesRelatedPartyTransactions", "LeasesAsLessorRelatedPartyTransactions", "LeasesAsLesseeRelatedPartyTransactions", "AdvancesGivenDuringYearRelatedPartyTransactions", "AdvancesTakenDuringYearRelatedPartyTransactions", "InterestReceivedDuringYearRelatedPartyTransactions", "InterestPaidDuringYearRelatedPartyTransactions", "ReimbursementOfExpensesIncurredOnBehalfOfCompanyDuringYearRelatedPartyTransactions", "ReimbursementOfExpensesIncurredByRelatedPartyDuringYearRelatedPartyTransactions", "HirePurchaseAsPurchaserRelatedPartyTransactions", "HirePurchaseAsSellerRelatedPartyTransactions", "ContributionToTrustControlledByCompanyInRelationToCSRExpenditure", "TransfersOfResearchAndDevelopmentFromEntityRelatedPartyTransactions", "TransfersOfResearchAndDevelopmentToEntityRelatedPartyTransactions", "TransfersUnderLicenseAgreementsFromEntityRelatedPartyTransactions", "TransfersUnderLicenseAgreementsToEntityRelatedPartyTransactions", "TransfersOfLoanUnderFinanceAgreementsFromEntityRelatedPartyTransactions", "TransfersOfLoanUnderFinanceAgreementsToEntityRelatedPartyTransactions", "EquityContributionsMadeUnderFinanceAgreementsRelatedPartyTransactions", "EquityContributionsReceivedUnderFinanceAgreementsRelatedPartyTransactions", "ProvisionOfGuaranteesOrCollateralByEntityRelatedPartyTransactions", "ProvisionOfGuaranteesOrCollateralToEntityRelatedPartyTransactions", "ServicesReceivedFromManagementContracts", "RevenueFromServicesRenderedThroughManagementContracts", "ExpenseFromAgencyArrangements", "RevenueFormAgencyArrangements", "OtherRelatedPartyTransactionsExpense", "OtherRelatedPartyTransactionsIncome", "OtherRelatedPartyTransactionsContributionMade", "OtherRelatedPartyTransactionsContributionReceived", "AmountsPayableRelatedPartyTransactions", "AmountsReceivableRelatedPartyTransactions", "ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction", "ShareApplicationMoneyReceivedFromRelatedParty", "ShareApplicationMoneyGivenToRelatedParty", "MaximumAmountPayableToRelatedPartyDuringPeriod", "MaximumAmountReceivableFromRelatedPartyDuringPeriod"
                                        If Val(IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement))) = 0 Then Continue For

                                    Case "RemunerationForKeyManagerialPersonnel"
                                        ' For a key management personnel party, remuneration is
                                        ' written even when zero. Every other party drops a zero
                                        ' remuneration.
                                        If strNatureOfRelatedParty <> "Key Management Personnel" Then
                                            If Val(IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement))) = 0 Then Continue For
                                        End If

                                    Case "PurchasesOfGoodsRelatedPartyTransactionsPercentage", "RevenueFromSaleOfGoodsRelatedPartyTransactionsPercentage", "AmountWrittenOffDuringPeriodInRespectOfDebtsDueFromRelatedPartiesPercentage", "PurchasesOfTangibleAssetsRelatedPartyTransactionsPercentage", "SalesOfTangibleAssetsRelatedPartyTransactionsPercentage", "ServicesReceivedRelatedPartyTransactionsPercentage", "RevenueFromRenderingOfServicesRelatedPartyTransactionsPercentage", "LeasesAsLessorRelatedPartyTransactionsPercentage", "LeasesAsLesseeRelatedPartyTransactionsPercentage", "AdvancesGivenDuringYearRelatedPartyTransactionsPercentage", "AdvancesTakenDuringYearRelatedPartyTransactionsPercentage", "InterestReceivedDuringYearRelatedPartyTransactionsPercentage", "InterestPaidDuringYearRelatedPartyTransactionsPercentage", "ReimbursementOfExpensesIncurredOnBehalfOfCompanyDuringYearRelatedPartyTransactionsPercentage", "ReimbursementOfExpensesIncurredByRelatedPartyDuringYearRelatedPartyTransactionsPercentage", "HirePurchaseAsPurchaserRelatedPartyTransactionsPercentage", "HirePurchaseAsSellerRelatedPartyTransactionsPercentage", "ContributionToTrustControlledByCompanyInRelationToCSRExpenditurePercentage", "TransfersOfResearchAndDevelopmentFromEntityRelatedPartyTransactionsPercentage", "TransfersOfResearchAndDevelopmentToEntityRelatedPartyTransactionsPercentage", "TransfersUnderLicenseAgreementsFromEntityRelatedPartyTransactionsPercentage", "TransfersUnderLicenseAgreementsToEntityRelatedPartyTransactionsPercentage", "TransfersOfLoanUnderFinanceAgreementsFromEntityRelatedPartyTransactionsPercentage", "TransfersOfLoanUnderFinanceAgreementsToEntityRelatedPartyTransactionsPercentage", "EquityContributionsMadeUnderFinanceAgreementsRelatedPartyTransactionsPercentage", "EquityContributionsReceivedUnderFinanceAgreementsRelatedPartyTransactionsPercentage", "ProvisionOfGuaranteesOrCollateralByEntityRelatedPartyTransactionsPercentage", "ProvisionOfGuaranteesOrCollateralToEntityRelatedPartyTransactionsPercentage", "ServicesReceivedFromManagementContractsPercentage", "RevenueFromServicesRenderedThroughManagementContractsPercentage", "ExpenseFromAgencyArrangementsPercentage", "RevenueFormAgencyArrangementsPercentage", "OtherRelatedPartyTransactionsExpensePercentage", "OtherRelatedPartyTransactionsIncomePercentage", "OtherRelatedPartyTransactionsContributionMadePercentage", "OtherRelatedPartyTransactionsContributionReceivedPercentage", "RemunerationForKeyManagerialPersonnelPercentage", "AmountsPayableRelatedPartyTransactionsPercentage", "AmountsReceivableRelatedPartyTransactionsPercentage", "ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransactionPercentage", "ShareApplicationMoneyReceivedFromRelatedPartyPercentage", "ShareApplicationMoneyGivenToRelatedPartyPercentage", "MaximumAmountPayableToRelatedPartyDuringPeriodPercentage", "MaximumAmountReceivableFromRelatedPartyDuringPeriodPercentage", "AmountWrittenBackDuringPeriodInRespectOfDebtsDueToRelatedPartiesPercentage"
                                        If Val(IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement))) = 0 Then Continue For
                                    ' Written-off and written-back amounts have no rule here, so
                                    ' zero values are still written.
                                    Case "AmountWrittenOffDuringPeriodInRespectOfDebtsDueFromRelatedParties", "AmountWrittenBackDuringPeriodInRespectOfDebtsDueToRelatedParties"

                                    ' Narrative items are left out when empty or exactly "NA".
                                    Case "DescriptionOfInformationAboutTerminationBenefitsForKeyManagementPersonnel", "DescriptionOfInformationShortTermEmployeeBenefitsForKeyManagementPersonnel", "DescriptionOfInformationOnDefinedContributionPlansForKeyManagementPersonnel", "InformationAboutPostemploymentBenefitsForKeyManagementPersonnel", "DescriptionOfOtherRelatedPartyTransactionsWhichAreNecessaryForUnderstandingOfFinancialStatements"
                                        If IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement)) = "" Or IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement)) = "NA" Then Continue For
                                End Select
                            End If
                            ' Names, country, nature of relationship and nature of transactions
                            ' are always written. Identifiers are left out when empty or "NA".
                            If strTableName = "NotesDetailsOfRelatedPartyFY12" Then
                                Select Case strElement
                                    Case "NameOfRelatedParty", "CountryOfIncorporationOrResidenceOfRelatedParty", "DescriptionOfNatureOfRelatedPartyRelationship", "DescriptionOfNatureOfTransactionsWithRelatedParty"

                                    Case "PermanentAccountNumberOfRelatedParty", "CINOfRelatedParty", "IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence", "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence"
                                        If IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement)) = "" Or IIf(IsDBNull(dtAppraisal.Rows(j)(strActualElement)) = True, "", dtAppraisal.Rows(j)(strActualElement)) = "NA" Then Continue For
                                End Select
                            End If

                            'open Value Tag for elements only
                            lnTAG += 1
                            ' lnTAG was just advanced, so this fact gets a new id "TAG<n>". The
                            ' context ref is cleared so that an element whose PeriodType is
                            ' neither duration nor instant is written without a contextRef.
                            strContextRef = ""

                            'new one for dimension tags in case of DIR report
                            If dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("PeriodType") = "duration" Then
                                ' Duration facts use the last four characters of strYearDetail as
                                ' the year. The row number is intRowRef+1 in nested calls and j+1
                                ' otherwise, so all facts of one row get the same row number.
                                ' Example: strYearDetail "2015-2016" and top-level row j = 0 give
                                ' year "2016", row "1", and contextRef "D2016-" followed by
                                ' whatever strDimensionContext holds after the call.
                                CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strDimensionContext, textWriter, strStartElement, strPrefix, strAxis1, "", "", "", "", "", IIf(intRowRef <> -1, intRowRef + 1, j + 1).ToString, "", False, "")
                                strContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strDimensionContext
                            ElseIf dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("PeriodType") = "instant" Then
                                ' Opening and brought-forward balances are dated at the end of the
                                ' previous year. "2016" minus 1 converts to 2015, giving
                                ' "I2015-…". Closing and other instant values use the year itself.
                                If strActualElement.EndsWith("-Opening") Or strActualElement.EndsWith("-Brought Forward") Then
                                    CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strDimensionContext, textWriter, strStartElement, strPrefix, strAxis1, "", "", "", "", "", IIf(intRowRef <> -1, intRowRef + 1, j + 1).ToString, "", False, "")
                                    strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strDimensionContext
                                Else
                                    CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strDimensionContext, textWriter, strStartElement, strPrefix, strAxis1, "", "", "", "", "", IIf(intRowRef <> -1, intRowRef + 1, j + 1).ToString, "", False, "")
                                    strContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strDimensionContext
                                End If
                            End If

                            textWriter.WriteStartElement(strElementPrefix & ":" & strElement)
                            blnWriteStartElement = True
                            ' The status label is updated and messages are pumped so the form
                            ' stays responsive during a long write. This also lets other UI events
                            ' run mid-write.
                            lblStatus2.Text = "Writing Taxonomy Element : " & strElement
                            Application.DoEvents()
                            textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString) ' ID of Tag
                            ' Decimals depend on the data type. Monetary and shares use the
                            ' caller's strDecimals, percent uses "4", decimal and pure use "2",
                            ' and per-share uses "INF". Other types get no decimals attribute.
                            ' Both casings of each type name are matched.
                            Select Case dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("DataType")
                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                    textWriter.WriteAttributeString("decimals", strDecimals) 'Decimals
                                Case "num:percentItemType", "num:percentitemtype"
                                    textWriter.WriteAttributeString("decimals", "4") 'Decimals
                                Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                    textWriter.WriteAttributeString("decimals", "2") 'Decimals
                                Case "num:perShareItemType", "num:pershareitemtype"
                                    textWriter.WriteAttributeString("decimals", "INF") 'Decimals
                                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                    textWriter.WriteAttributeString("decimals", strDecimals) 'Decimals
                            End Select
                            ' Attributes must be written before any content, which is why
                            ' contextRef here and unitRef below come before WriteString.
                            If strContextRef <> "" Then
                                textWriter.WriteAttributeString("contextRef", strContextRef) ' Context ID 
                            End If
                            ' Add Data Related To that element
                            Select Case dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("DataType")
                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                    textWriter.WriteAttributeString("unitRef", "INR") 'Unit RED
                                    ' Monetary values go through ConvertToActualAmount with the
                                    ' company's rounding level. A null becomes 0, so an empty
                                    ' amount is still written from zero.
                                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, 0, dtAppraisal.Rows(j)(k)))))
                                Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                    textWriter.WriteAttributeString("unitRef", "INR") 'Unit RED
                                    ' Decimal items also carry unit INR. Their value is written as
                                    ' Val of the stored text, with null as 0.
                                    textWriter.WriteString(Val(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, 0, dtAppraisal.Rows(j)(k))))
                                Case "num:perShareItemType", "num:pershareitemtype"
                                    textWriter.WriteAttributeString("unitRef", "INRPerShare") 'Unit RED
                                    textWriter.WriteString(Val(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, 0, dtAppraisal.Rows(j)(k))))
                                Case "num:percentItemType", "num:percentitemtype"
                                    textWriter.WriteAttributeString("unitRef", "Pure") 'Unit RED
                                    ' Percent and pure values are stored as percentages and
                                    ' written as fractions with six decimals, a leading zero and
                                    ' no digit grouping. For example, 12.5 becomes "0.125000" and
                                    ' 0.5 becomes "0.005000".
                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, 0, dtAppraisal.Rows(j)(k))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                    textWriter.WriteAttributeString("unitRef", "Pure") 'Unit RED
                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, 0, dtAppraisal.Rows(j)(k))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                    textWriter.WriteAttributeString("unitRef", "Shares") 'Unit RED
                                    textWriter.WriteString(Val(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, 0, dtAppraisal.Rows(j)(k))))
                                Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                    ' A null or empty date leaves the element empty. Otherwise
                                    ' CDate parses the stored text under the current culture, and
                                    ' the date is written as yyyy-MM-dd.
                                    If IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k)) <> "" Then
                                        textWriter.WriteString(CDate(CStr(dtAppraisal.Rows(j)(k))).ToString("yyyy-MM-dd"))
                                    End If
                                Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                    Dim strWriteBoolean As String
                                    ' The value is trimmed and upper-cased, so "true", "1", "yes"
                                    ' and "y" in any case give "true". Anything else, including
                                    ' empty or null, gives "false".
                                    Select Case UCase(CStr(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k))).Trim)
                                        Case "TRUE", "1", "YES", "Y"
                                            strWriteBoolean = "true"
                                        Case Else
                                            strWriteBoolean = "false"
                                    End Select
                                    textWriter.WriteString(strWriteBoolean)
                                Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                    ' Created for every text block fact but used only in the
                                    ' fallback path below.
                                    Dim wbRTF As New WebBrowser
                                    If IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k)).ToString.StartsWith("{\") Then
                                        rDisclosure.Rtf = IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k))
                                    Else
                                        rDisclosure.Text = (IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k)))
                                    End If

                                    ' An empty text block leaves the element with no content.
                                    If rDisclosure.Text.Trim <> "" Then
                                        ' The two checkbox settings pass straight through to the
                                        ' converter. An empty result triggers the fallback below.
                                        Dim res As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, Me.chkIncludeBorder.Checked, Me.chkWriteDisclosureWithoutMSWord.Checked).Trim

                                        If res = "" Then
                                            ' The fallback converts with RTFtoHTML and saves the
                                            ' result as a numbered .htm file in the Temp folder
                                            ' beside the executable. It loads that file into a
                                            ' hidden WebBrowser, pumps messages until the browser
                                            ' reports Complete, and writes the page text.
                                            ' lnDisclosure advances so each fallback uses a new
                                            ' file name. If the Temp folder is missing,
                                            ' WriteAllText fails and the handler ends the table.
                                            Dim obj As New RTFtoHTML()
                                            obj.rtf = rDisclosure.Rtf
                                            IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", obj.html)
                                            wbRTF.Visible = False
                                            wbRTF.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                            While wbRTF.ReadyState <> WebBrowserReadyState.Complete
                                                Application.DoEvents()
                                            End While
                                            textWriter.WriteString(wbRTF.DocumentText)
                                            lnDisclosure = lnDisclosure + 1

                                            wbRTF.Stop()
                                            wbRTF.Dispose()

                                        Else
                                            ' The converter output is passed through CleanHtml. If
                                            ' that leaves nothing, the disclosure's plain text is
                                            ' written instead.
                                            res = CleanHtml(res, chkIncludeBorder.Checked)

                                            textWriter.WriteString(IIf(String.IsNullOrEmpty(res), rDisclosure.Text, res).ToString)
                                        End If
                                    End If
                                    wbRTF.Dispose()

                                Case Else
                                    ' This element is only trimmed. All other text values are
                                    ' trimmed and then passed through ReplaceSpecialCharacter.
                                    If strElement = "SectorInWhichProjectIsCovered" Then
                                        textWriter.WriteString(CStr(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k))).Trim)
                                    Else
                                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtAppraisal.Rows(j)(k)) = True, "", dtAppraisal.Rows(j)(k))).Trim))
                                    End If
                            End Select
                            ' Closes the element and clears the open flag before the fact is
                            ' recorded.
                            textWriter.WriteEndElement()
                            blnWriteStartElement = False
                            ' Each written fact is logged in dtElementTaging with its element
                            ' name, tag id, context id and company, so the tag and context of
                            ' every fact are kept alongside the document.
                            drElement = dtElementTaging.NewRow
                            drElement("ElementName") = strElement
                            drElement("TAGName") = "TAG" & lnTAG.ToString
                            drElement("ContextRefence") = strContextRef
                            drElement("CompanyID") = intCompanyID
                            dtElementTaging.Rows.Add(drElement)
                        End If
                    End If
                End If
            Next
        Next
' The normal exit, and the point the handler resumes to.
L180:
        Exit Sub
L181:
        ' Closing the open element keeps the writer's nesting consistent, so writing into the same
        ' document can continue after this table fails.
        If blnWriteStartElement = True Then
            textWriter.WriteEndElement()
        End If

        ' The message names the table and the error. Resume L180 then clears the error and exits,
        ' so control returns to the caller normally and no error propagates.
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume L180
    End Sub
End Class
