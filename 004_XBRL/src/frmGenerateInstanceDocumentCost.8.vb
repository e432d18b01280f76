' Writes XBRL facts for one schedule that has a single axis. It reads the rows of a database table
' for the current company, financial year, report type and year detail, and each cell whose column
' maps to a taxonomy element becomes one fact element on the shared XmlTextWriter. The cost
' taxonomy table supplies each element's prefix, abstract flag, data type and period type. The
' mandatory table forces some elements to be written, and the element-tagging table records every
' fact written so the same element and context is not written twice, in this call or a later one.
' A context is produced through CreateContextReferenceNew before each fact, and lnTAG is passed by
' reference so tag ids keep counting across successive schedules.
Imports FarPoint.Win.Spread
Imports System.IO
Imports System.Data
Imports System.Windows.Forms
Imports System.Xml
Imports System.Data.SqlClient
Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strTableName is both the source table and the value compared against the two reconciliation
    ''' table names further down. strYearDetail supplies the year through its last four characters.
    ''' strDecimals becomes the decimals attribute of monetary, integer and shares facts. When
    ''' strConitionElement is not empty, it names a column that must be non-empty for a row to be
    ''' used.
    ''' </summary>
    Private Sub WriteScheduleDetailsWithOneAxisAndMembers(ByVal strTableName As String, ByVal strAxis1 As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Int32 = 0, Optional ByVal strConitionElement As String = "")


        ' From here on, any failure jumps to ERR1. This includes a missing taxonomy row at the
        ' lookups that index (0) directly.
        On Error GoTo ERR1
        Dim cmdTable, cmdUpdate, cmdFetch As SqlCommand
        Dim adpTable, adpTable_Update As SqlDataAdapter
        Dim dsTable As New DataSet
        Dim dtMainType As New DataTable

        Dim blnIsStartElement As Boolean
        Dim elname As String
        Dim drInsert As DataRow
        Dim strContextId As String
        Dim elnodeid As String
        Dim strScheduleID As String
        Dim blnIsTag As Boolean
        Dim strMemberName As String
        Dim strTempContextID As String = ""
        Dim strRefName As String = ""
        Dim strElementName As String
        Dim myDr As DataRow()
        Dim strElementName2 As String
        Dim strPrefix As String
        Dim strTableMemberName As String
        Dim strMember As String
        Dim intIndex As Integer
        Dim intColIndex As Integer
        Dim xbrlBuilder As New System.Text.StringBuilder
        Dim blnIsCreateContextName As Boolean = False
        ' Holds the prefix of the axis element, which is passed with strAxis1 to
        ' CreateContextReferenceNew for every context. If strAxis1 has no taxonomy row, indexing
        ' (0) fails and control goes to ERR1 before anything is written.
        Dim strTableNamespace As String = dtTaxonomyCost.Select("ElementName='" & strAxis1 & "'")(0).Item("Prefix")
        Dim strTempContextAddition As String = ""

        blnIsStartElement = False
        strScheduleID = 0


        ' The shared connection is reopened only when it is closed or broken; an open connection
        ' is reused as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The table name is bracketed, with any ] doubled, so names containing spaces or hyphens
        ' (such as the reconciliation tables tested below) form a valid identifier. Ordering by ID
        ' fixes the order in which facts are emitted, and that order matters because the first
        ' fact for an element and context is the one kept.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"



        cmdTable = New SqlCommand(StrSql, cnDraleTix)
        ' A Nothing year or year detail is sent as an empty string, so each parameter always has a
        ' value.
        cmdTable.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTable.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        adpTable = New SqlDataAdapter(cmdTable)
        ' The filled table is named with the literal text "strTableName" and is read back under
        ' that same literal on the next line.
        adpTable.Fill(dsTable, "strTableName")
        dtMainType = dsTable.Tables("strTableName")

        ' Per-row values are reset at the top of each row, so nothing from the previous row
        ' carries over.
        For intRow As Integer = 0 To dtMainType.Rows.Count - 1
            blnIsCreateContextName = False
            strTempContextAddition = ""
            ' Only rows whose MemberName ends with "Member" produce facts; a null MemberName
            ' counts as empty and skips the row. The test runs before asterisks are removed, so a
            ' member name with a trailing asterisk or space is skipped.
            If IIf(IsDBNull(dtMainType.Rows(intRow).Item("MemberName")), "", dtMainType.Rows(intRow).Item("MemberName")).EndsWith("Member") Then
                strMember = dtMainType.Rows(intRow).Item("MemberName")
                ' The cleaned member is passed to every context built for this row. It also
                ' selects which exclusion list applies in the reconciliation tables.
                strMember = strMember.Replace("*", "").Trim
                ' When a condition column is given, a row whose value in that column is null or
                ' empty is skipped entirely.
                If strConitionElement = "" OrElse IIf(IsDBNull(dtMainType.Rows(intRow).Item(strConitionElement)), "", dtMainType.Rows(intRow).Item(strConitionElement)) <> "" Then
                    ' Every column is tried, bookkeeping columns included. A column produces a
                    ' fact only if its cleaned name matches a taxonomy element at the lookup
                    ' below.
                    For intColIndex = 0 To dtMainType.Columns.Count - 1
                        blnIsTag = False
                        strTempContextID = ""
                        ' Asterisks are stripped from the column name. strRefName keeps any period
                        ' suffix so the instant-context choice further down can still see it.
                        strRefName = dtMainType.Columns(intColIndex).ColumnName
                        strRefName = strRefName.Replace("*", "").Trim
                        Select Case True
                            ' Each suffix length is exact: "-Opening" and "-Closing" are 8
                            ' characters, "-Brought Forward" is 16 and "-Carried to Balance Sheet"
                            ' is 25. For example, "X-Opening" gives element "X", and the kept
                            ' suffix later selects the prior-year instant.
                            Case strRefName.EndsWith("-Opening")
                                strElementName = strRefName.Substring(0, strRefName.Length - 8)
                            Case strRefName.EndsWith("-Closing")
                                strElementName = strRefName.Substring(0, strRefName.Length - 8)
                            Case strRefName.EndsWith("-Brought Forward")
                                strElementName = strRefName.Substring(0, strRefName.Length - 16)
                            Case strRefName.EndsWith("-Carried to Balance Sheet")
                                strElementName = strRefName.Substring(0, strRefName.Length - 25)
                            Case Else
                                strElementName = strRefName
                        End Select
                        strElementName = strElementName
                        ' Column names are mapped to the element names the taxonomy uses, and the
                        ' columns listed with Continue For are dropped. Continue For moves on to
                        ' the next column, not the next row.
                        Select Case strElementName
                            Case "CETACodeOfManufacturedProduct"
                                strElementName = "CTACodeOfManufacturedProduct"
                            Case "SubheadingOfCETACode"
                                strElementName = "SubheadingOfCTACode"
                            Case "TotalRevenueAsPerFinancialAccounts"
                                strElementName = "RevenueAsPerFinancialAccounts"
                            Case "ExtraordinaryIncome"
                                strElementName = "ExceptionalAndExtraOrdinaryIncome"
                            Case "TotalRevenueIncludingExtraordinaryIncome"
                                strElementName = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome"
                            Case "ProductionAsPerExciseRecords"
                                strElementName = "ProductionAsPerExciseOrGSTRecords"
                            Case "ServicesProvidedAsPerServiceTaxRecords"
                                strElementName = "ServicesProvidedAsPerServiceTaxOrGSTRecords"
                            Case "ExciseAndOtherDutiesOfCompany"
                                strElementName = "TaxesAndOtherDutiesOfCompany"
                            Case "SRNNumberOfForm23CFormCRA2"
                                strElementName = "SRNNumberOfFormCRA2"
                            Case "ExplanationOfCompanyToEveryReservationOrQualificationOfCostAuditorsExplanatory"
                                Continue For
                            Case "SRNNumberOfForm23CFormCRA2Additional1"
                                Continue For
                            Case "SRNNumberOfForm23CFormCRA2Additional2"
                                Continue For
                            Case "SRNNumberOfForm23CFormCRA2Additional3"
                                Continue For
                            Case "SRNNumberOfForm23CFormCRA2Additional4"
                                Continue For
                            Case "DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory"
                                Continue For
                            Case "FinishedGoodsStockToSalesOfCompanyInMonths"
                                Continue For
                        End Select
                        ' No fact is written for a column with no taxonomy row, for an abstract
                        ' element, or (outside the reconciliation tables) for an empty or zero
                        ' value.
                        myDr = dtTaxonomyCost.Select("ElementName ='" & strElementName & "'")
                        If myDr.Length <> 0 Then
                            strPrefix = dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("Prefix")
                            ' The abstract flag is compared as lower-cased text, so "True" and
                            ' "TRUE" both exclude the element.
                            If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("Abstract").ToString.ToLower <> "true" Then
                                ' Elements in the mandatory list are written whatever the cell
                                ' holds, even when it is empty or zero.
                                If dtMandatoryCost.Select("ElementName='" & strElementName & "'").Length > 0 Then
                                    blnIsTag = True
                                End If
                                If blnIsTag = False Then
                                    ' For other elements an empty cell is skipped. Numeric types
                                    ' also need a non-zero Val, so "0", "0.00" and non-numeric
                                    ' text are skipped, while any non-empty value of another type
                                    ' is written.
                                    If IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)) <> "" Then
                                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                                ' Val reads only the leading numeric text, so
                                                ' "1,000" gives 1 and still counts as non-zero.
                                                If Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName))) <> 0 Then
                                                    blnIsTag = True
                                                End If
                                            Case Else
                                                blnIsTag = True
                                        End Select
                                    End If
                                End If
                                ' For this table the value-based decision above is discarded.
                                ' Every element is written, empty or zero cells included, except
                                ' those in the list for the row's member; a member not listed here
                                ' has all its elements written.
                                If strTableName = "Cost - ReconciliationOfIndirectTaxesDetails2019" Then
                                    blnIsTag = True
                                    Select Case strMember
                                        Case "AssessableValueMember"
                                            Select Case strElementName
                                                ' These lists only switch tagging off, so names
                                                ' repeated within a list have no further effect.
                                                Case "DifferenceBetweenDutiesTaxesPaidAndPayable", "InterestPenaltyFinesPaidByCompany", "InputTaxCreditUtilisedForIGST", "InputTaxCreditUtilisedForCGSTOrCENVAT", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT", "InputTaxCreditUtilisedForIGST2", "InputTaxCreditUtilisedForCGSTOrCENVAT2", "InputTaxCreditUtilisedForCess", "TransitionalCredit", "OtherCreditsUtilised", "CreditsUtilisedByCompany", "IndirectTaxesPaidThroughPLAOrCash", "DutiesTaxesPaidByCompany", "DifferenceBetweenDutiesTaxesPaidAndPayable", "InterestPenaltyFinesPaidByCompany", "DutiesTaxesPayableByCompany"
                                                    blnIsTag = False
                                            End Select
                                        Case "ExciseDutyVATCSTCessAndOtherStateTaxesMember"
                                            Select Case strElementName
                                                Case "OtherStateTaxesPayableByCompany", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableForDomesticClearances",
                                            "ExciseDutyPayableForExportClearances", "TaxesPayableOnInwardSuppliesLiableToReverseCharge", "TaxesPayableOnInwardSuppliesLiableToReverseCharge2",
                                            "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "InputTaxCreditUtilisedForCGSTOrCENVAT2",
                                            "TaxesPayableOnZeroRatedOutwardTaxableSupplies", "TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted", "GoodsAndServiceTaxesPayable",
                                            "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT",
                                            "InputTaxCreditUtilisedForCess"
                                                    blnIsTag = False
                                            End Select
                                        Case "CentralGoodsAndServiceTaxMember"
                                            Select Case strElementName
                                                Case "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "CessAndOtherStateTaxesPayableByCompany", "IntegratedGoodsAndServiceTaxPayableByCompany", "OtherStateTaxesPayableByCompany", "ExciseDutyPayableOnOtherClearances",
                                                     "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableOnStockTransfers",
                                                    "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances",
                                                    "OtherStateTaxesPayableByCompany", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT",
                                                    "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "InputTaxCreditUtilisedForCess", "ExciseDutyPayableByCompany"
                                                    blnIsTag = False
                                            End Select
                                        Case "StateOrUnionTerritoryGoodsAndServiceTaxMember"
                                            Select Case strElementName
                                                Case "CessAndOtherStateTaxesPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "IntegratedGoodsAndServiceTaxPayableByCompany", "OtherStateTaxesPayableByCompany", "ExciseDutyPayableOnOtherClearances", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "OtherStateTaxesPayableByCompany", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "InputTaxCreditUtilisedForCGSTOrCENVAT", "InputTaxCreditUtilisedForCess"
                                                    blnIsTag = False
                                            End Select
                                        Case "IntegratedGoodsAndServiceTaxMember"
                                            Select Case strElementName
                                                Case "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "CessAndOtherStateTaxesPayableByCompany", "IntegratedGoodsAndServiceTaxPayableByCompany", "OtherStateTaxesPayableByCompany", "ExciseDutyPayableOnOtherClearances", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "OtherStateTaxesPayableByCompany", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "InputTaxCreditUtilisedForCess"
                                                    blnIsTag = False
                                            End Select
                                        Case "CessAndOthersMember"
                                            Select Case strElementName
                                                Case "OtherStateTaxesPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "CapitalGoodsCreditsUtilised", "InputServicesCreditsUtilised", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableOnStockTransfers", "OtherStateTaxesPayableByCompany", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "InputTaxCreditUtilisedForCGSTOrCENVAT", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT", "InputTaxCreditUtilisedForIGST"
                                                    blnIsTag = False
                                            End Select
                                    End Select
                                End If
                                ' The same override applies to the older reconciliation table. For
                                ' AssessableValueMember, CessAndOthersMember and
                                ' ValueAddedTaxMember, elements outside the exclusion list are
                                ' still skipped when the cell is empty or the element name ends in
                                ' "Date" or "Explanatory". ExciseDutyMember and ServiceTaxMember
                                ' have no such check, so their empty cells are written.
                                If strTableName = "Cost - ReconciliationOfIndirectTaxesDetails" Then
                                    blnIsTag = True
                                    Select Case strMember
                                        Case "AssessableValueMember"
                                            Select Case strElementName
                                                Case "CessAndOtherStateTaxesPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "CessAndOtherStateTaxesPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted", "TaxesPayableOnZeroRatedOutwardTaxableSupplies", "TaxesPayableOnInwardSuppliesLiableToReverseCharge", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "GoodsAndServiceTaxesPayable", "InputTaxCreditUtilisedForCGSTOrCENVAT", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT", "InputTaxCreditUtilisedForCess", "InputTaxCreditUtilisedForIGST", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "OtherStateTaxesPayableByCompany"
                                                    blnIsTag = False
                                                Case Else
                                                    Select Case True
                                                        ' Select Case True runs the first Case whose
                                                        ' expression is True, so any one of the three
                                                        ' conditions clears the flag.
                                                        Case IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)) = "", strElementName.EndsWith("Date"), strElementName.EndsWith("Explanatory")
                                                            blnIsTag = False
                                                    End Select
                                            End Select
                                        Case "ExciseDutyMember"
                                            Select Case strElementName
                                                Case "OtherStateTaxesPayableByCompany", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "ServiceTaxPayableByCompany"
                                                    blnIsTag = False
                                            End Select
                                        Case "ServiceTaxMember"
                                            Select Case strElementName
                                                Case "DifferenceBetweenDutiesTaxesPaidAndRecovered", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "InputServicesCreditsUtilised", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "OtherStateTaxesPayableByCompany", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableForExportClearances", "OtherStateTaxesPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "ExciseDutyPayableByCompany", "OtherStateTaxesPayableByCompany", "TaxesPayableOnNilRatedAndExemptedOutwardSupplies", "TaxesPayableOnNonGSTOutwardSupplies", "InputTaxCreditUtilisedForCGSTOrCENVAT", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT", "InputTaxCreditUtilisedForIGST", "InputTaxCreditUtilisedForCGSTOrCENVAT", "InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT"
                                                    blnIsTag = False
                                            End Select
                                        Case "CessAndOthersMember"
                                            Select Case strElementName
                                                Case "DifferenceBetweenDutiesTaxesPaidAndRecovered", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "InputServicesCreditsUtilised", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableByCompany", "ServiceTaxPayableByCompany"
                                                    blnIsTag = False
                                                Case Else
                                                    Select Case True
                                                        Case IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)) = "", strElementName.EndsWith("Date"), strElementName.EndsWith("Explanatory")
                                                            blnIsTag = False
                                                    End Select
                                            End Select
                                        Case "ValueAddedTaxMember"
                                            Select Case strElementName
                                                Case "CapitalGoodsCreditsUtilised", "DifferenceBetweenDutiesTaxesPaidAndRecovered", "ValueAddedTaxCentralSalesTaxAndCessPayableByCompany", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "InputServicesCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "ExciseDutyPayableByCompany", "ExciseDutyPayableForExportClearances", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "CapitalGoodsCreditsUtilised", "InputServicesCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "OtherStateTaxesPayableByCompany", "ValueAddedTaxAndCentralSalesTaxPayableByCompany", "ExciseDutyPayableOnStockTransfers", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableOnStockTransfers", "ExciseDutyPayableOnOtherClearances", "ExciseDutyPayableOnOtherClearances", "CapitalGoodsCreditsUtilised", "CapitalGoodsCreditsUtilised", "ExciseDutyPayableForDomesticClearances", "InputServicesCreditsUtilised", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "InputServicesCreditsUtilised", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "InputServicesCreditsUtilised", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "InputServicesCreditsUtilised", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "InputServicesCreditsUtilised", "ExciseDutyPayableByCompany", "ExciseDutyPayableForDomesticClearances", "InputTaxCreditUtilisedForIGST"
                                                    blnIsTag = False
                                                Case Else
                                                    Select Case True
                                                        Case IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)) = "", strElementName.EndsWith("Date"), strElementName.EndsWith("Explanatory")
                                                            blnIsTag = False
                                                    End Select
                                            End Select
                                    End Select
                                End If

                                ' lnTAG is incremented before the duplicate check, so a skipped
                                ' duplicate leaves a gap in the TAG numbering.
                                If blnIsTag Then
                                    lnTAG = lnTAG + 1
                                    strTempContextID = ""
                                    blnIsCreateContextName = False
                                    ' A duration fact uses a context id of "D", the last four
                                    ' characters of strYearDetail, "-", and strTempContextAddition
                                    ' as it stands after CreateContextReferenceNew returns. With a
                                    ' year detail ending "2024", the id starts "D2024-".
                                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("PeriodType") = "duration" Then
                                        If blnIsCreateContextName = True Then
                                            Call CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                            strTempContextID = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                        Else
                                            Call CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strTempContextAddition, textWriter, strMember, strTableNamespace, strAxis1, strMember)
                                            strTempContextID = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strTempContextAddition
                                        End If
                                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("PeriodType") = "instant" Then
                                        ' Opening and brought-forward instants belong to the prior
                                        ' year: the last four characters minus one turn "2024"
                                        ' into an id starting "I2023-". Closing, carried and
                                        ' unsuffixed instants start "I2024-". If the period type
                                        ' is neither duration nor instant, the context id stays
                                        ' empty.
                                        If strRefName.EndsWith("-Opening") Or strRefName.EndsWith("-Brought Forward") Then
                                            If blnIsCreateContextName = True Then
                                                Call CreateContextReferenceCYPY("I", (Val((Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString, textWriter)
                                                strTempContextID = "I" & (Val((Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString
                                            Else
                                                Call CreateContextReferenceNew("I", (Val((Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString, strTableName, strTempContextAddition, textWriter, strMember, strTableNamespace, strAxis1, strMember)
                                                strTempContextID = "I" & (Val((Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString & "-" & strTempContextAddition
                                            End If
                                        Else
                                            If blnIsCreateContextName = True Then
                                                Call CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                                strTempContextID = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                            Else
                                                Call CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strTempContextAddition, textWriter, strMember, strTableNamespace, strAxis1, strMember)
                                                strTempContextID = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strTempContextAddition
                                            End If

                                        End If
                                    End If


                                    ' The same id is used for the duplicate lookup, the contextRef
                                    ' attribute and the tagging record.
                                    strContextId = strTempContextID
                                    elnodeid = strTempContextID
                                    ' The lookup covers every fact written so far, by this call or
                                    ' an earlier one. A match means the element already has a fact
                                    ' in this context, so the cell is skipped.
                                    myDr = dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextId & "'")
                                    If myDr.Length <= 0 Then
                                        ' The element name is qualified with the prefix from its
                                        ' taxonomy row.
                                        textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                        ' Marks the element as open so ERR1 can close it and keep
                                        ' the writer's nesting balanced.
                                        blnIsStartElement = True
                                        textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                        ' The decimals attribute is strDecimals for monetary,
                                        ' integer and shares items, 4 for percent, 2 for decimal
                                        ' and pure, and INF for per-share; any other type gets no
                                        ' decimals attribute.
                                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                                textWriter.WriteAttributeString("decimals", strDecimals)
                                            Case "num:percentItemType", "num:percentitemtype"
                                                textWriter.WriteAttributeString("decimals", "4")
                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                                                textWriter.WriteAttributeString("decimals", "2")
                                            Case "num:perShareItemType", "num:pershareitemtype"
                                                textWriter.WriteAttributeString("decimals", "INF")
                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                textWriter.WriteAttributeString("decimals", strDecimals)
                                        End Select
                                        ' An empty context id, which comes from an unrecognised
                                        ' period type, leaves out contextRef.
                                        If strContextId <> "" Then
                                            textWriter.WriteAttributeString("contextRef", strContextId)
                                        End If
                                        ' The unitRef written is INR, INRPerShare, Pure or Shares
                                        ' according to type. Date, boolean, text block and plain
                                        ' text facts get no unitRef.
                                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0).Item("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                ' A monetary value is scaled by
                                                ' ConvertToActualAmount at the cost rounding level,
                                                ' then formatted with two decimals, a leading zero,
                                                ' a minus sign rather than parentheses, and no digit
                                                ' grouping. For example, a converted 1234.5 is
                                                ' written as 1234.50, and an empty cell counts as 0.
                                                textWriter.WriteString(FormatNumber(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName)))), 2, TriState.True, TriState.False, TriState.False))
                                            Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                ' Integer and decimal items carry unitRef INR and
                                                ' are written as their Val, with no scaling or
                                                ' rounding.
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName))))
                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName))))
                                            Case "num:perShareItemType", "num:pershareitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName))))
                                            Case "num:percentItemType", "num:percentitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                ' Percent and pure values are divided by 100, so a
                                                ' cell of 12.5 is written as 0.125.
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName))) * 0.01)
                                            Case "xbrli:pureItemType"
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName))) * 0.01)
                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Shares")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), 0, dtMainType.Rows(intRow).Item(strRefName))))
                                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                If IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)) <> "" Then
                                                    ' A non-empty date is converted to Date and written
                                                    ' as yyyy-MM-dd, and an empty one leaves the element
                                                    ' empty. Text that does not convert raises an error,
                                                    ' which is handled at ERR1.
                                                    textWriter.WriteString(CType(dtMainType.Rows(intRow).Item(strRefName), Date).ToString("yyyy-MM-dd"))
                                                End If
                                            Case "xbrli:booleanItemType", ("xbrli:booleanitemtype")
                                                Dim strBooleanString As String
                                                Select Case UCase(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)).Trim)
                                                    ' TRUE, 1, YES and Y, in any case and with
                                                    ' surrounding spaces, give true; anything else, an
                                                    ' empty cell included, gives false.
                                                    Case "TRUE", "1", "YES", "Y"
                                                        strBooleanString = "true"
                                                    Case Else
                                                        strBooleanString = "false"
                                                End Select
                                                textWriter.WriteString(strBooleanString)
                                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                                Dim brwDesc As New WebBrowser
                                                ' Text starting with "{\" is loaded into rDisclosure
                                                ' as RTF and anything else as plain text.
                                                ' rDisclosure then supplies the RTF handed to the
                                                ' HTML converters.
                                                If IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)).ToString.StartsWith("{\") Then
                                                    rDisclosure.Rtf = IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName))
                                                Else
                                                    rDisclosure.Text = IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName))
                                                End If
                                                If rDisclosure.Text.Trim <> "" Then
                                                    ' ConvertToHTMLFile is tried first, using the border
                                                    ' and without-Word checkboxes. If it returns an
                                                    ' empty result, RTFtoHTML's output is saved to a
                                                    ' numbered temp file and loaded into a hidden
                                                    ' WebBrowser, and the browser's DocumentText is
                                                    ' written once loading completes.
                                                    Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                    If strHTML = "" Then
                                                        Dim objRTFtoHTML As New RTFtoHTML
                                                        objRTFtoHTML.rtf = rDisclosure.Rtf
                                                        ' The Temp folder under the start-up path must
                                                        ' exist; otherwise the write fails and ERR1 closes
                                                        ' the open element. lnDisclosure numbers the file
                                                        ' and is incremented after use, so the next
                                                        ' disclosure gets a new name.
                                                        IO.File.WriteAllText(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
                                                        brwDesc.Visible = False
                                                        brwDesc.Navigate(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                        ' Application.DoEvents pumps messages until the
                                                        ' document reaches Complete. The loop has no time
                                                        ' limit, so it waits as long as loading takes.
                                                        While brwDesc.ReadyState <> WebBrowserReadyState.Complete
                                                            Application.DoEvents()
                                                        End While
                                                        ' XmlTextWriter.WriteString escapes markup
                                                        ' characters, so the HTML is stored as escaped text
                                                        ' inside the fact.
                                                        textWriter.WriteString(brwDesc.DocumentText)
                                                        lnDisclosure = lnDisclosure + 1
                                                        brwDesc.Stop()
                                                        brwDesc.Dispose()
                                                    Else
                                                        strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                                        ' CleanHtml tidies the converter output using the
                                                        ' border setting. If the result is empty, the plain
                                                        ' text of the disclosure is written instead.
                                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                                    End If

                                                End If
                                                ' A blank disclosure leaves the element empty. The
                                                ' browser is disposed whether or not it was used.
                                                brwDesc.Dispose()

                                            Case Else
                                                ' Any other type is written as trimmed text passed
                                                ' through ReplaceSpecialCharacter; a null cell gives
                                                ' an empty element.
                                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtMainType.Rows(intRow).Item(strRefName)), "", dtMainType.Rows(intRow).Item(strRefName)).Trim))
                                        End Select
                                        ' The element is closed before it is recorded, so a
                                        ' failure while writing the value is still caught with the
                                        ' element marked as open.
                                        textWriter.WriteEndElement()
                                        blnIsStartElement = False
                                        ' Records the fact's element, tag, context, table and
                                        ' company, so later cells and later schedules skip the
                                        ' same element and context.
                                        drInsert = dtElementTaging.NewRow()
                                        drInsert("ElementName") = strElementName
                                        drInsert("TAGName") = "TAG" & lnTAG.ToString
                                        drInsert("ContextRefence") = strContextId
                                        drInsert("TableName") = strTableName
                                        drInsert("CompanyID") = intCompanyID
                                        dtElementTaging.Rows.Add(drInsert)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next
' This is the normal exit; without it, control would fall through into the error handler.
EXIT1:
        Exit Sub
ERR1:
        ' The first message shows the raw error. The open element, if any, is then closed, and a
        ' second message names the table.
        MsgBox(Err.Description)
        If blnIsStartElement = True Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume EXIT1 clears the error and leaves the method, so the remaining rows of this table
        ' are not written. Facts already written stay in the document, and the caller carries on
        ' with its next step.
        Resume EXIT1

    End Sub

End Class
