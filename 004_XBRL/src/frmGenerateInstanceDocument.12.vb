Imports System.Xml
Imports System.IO
Imports System.Xml.XPath
Imports ExcelApp = Microsoft.Office.Interop.Excel
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes one fact for each eligible row of the share-capital table for the given year detail.
    ''' Each fact is tagged either for the total (ShareCapitalMember) or for one member on
    ''' ClassesOfShareCapitalAxis. Each fact gets the id "TAG" plus the next value of lnTAG. Every
    ''' fact written is added to dtElementTaging, so the same element and context is never written
    ''' twice. strStartElement is ByVal and is overwritten for each fact, so the caller's value is
    ''' neither used nor changed. Errors are reported in a message box and are not raised to the
    ''' caller.
    ''' </summary>
    Private Sub WriteShareCapitaldetailsSummationMember(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, _
                                    ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, ByVal strSummationMember As String, _
                                    Optional ByVal intRowRef As Integer = 0)
        ' Any error while rows are processed goes to ErrHandler, which shows the message and
        ' returns normally.
        On Error GoTo ErrHandler
        ' lnvalues holds the number that is finally written as the content of a numeric fact,
        ' after any scaling. strValues is a Double too, and it holds only the cumulative total
        ' across all year details that is used to test movement elements outside dtMandatory.
        Dim lnvalues As Double, strValues As Double
        Dim lnContextNo As Long, strPreviousFY As String, strCYPYandPY As String
        ' strContextRefence is passed to CreateContextReferenceNew and then appended to the
        ' context id for class members. This routine never assigns it itself, so its value at that
        ' point is whatever it holds after that call returns.
        Dim strContextRefence As String
        ' bMandatory is the single per-row switch that decides whether a fact is emitted. It is
        ' set in this order: by dtMandatory membership, then by the row total, then by the
        ' cumulative total for movement elements, and last by the fixed name lists. The last rule
        ' that touches it for a row wins.
        Dim bMandatory As Boolean
        Dim strStartElement1 As String = ""
        Dim dsTableEligibility As New DataSet
        Dim dtTableEligibility As New DataTable
        Dim dsAllYearDetails As New DataSet
        Dim dtAllYearDetails As New DataTable
        Dim blnElementExist As Boolean = False
        Dim strLastNodeName As String = ""
        ' A fresh row is taken from NewRow for every fact written, so no two facts ever share one
        ' dtElementTaging record.
        Dim oRow As DataRow
        Dim strAbstactName As String = ""
        Dim strPrefix As String
        Dim strTempSummationMember As String
        Dim strCapitalType As String
        Dim dtTempTable As DataTable = Nothing
        Dim strDuplicateElementName As String = ""
        Dim strOpeningBalanceElementName As String = ""
        Dim strClasscOfShareType As String = ""
        Dim lnTotal As Double


        ' Reopens the shared connection when it is closed or broken. Fill leaves an already open
        ' connection open.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' A new SqlConnection replaces the shared cnDraleTix object rather than reopening the
            ' old one, so every later user of cnDraleTix sees this open connection as well.
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            ' If strRegConnectionString is invalid or the server cannot be reached, Open raises an
            ' error that goes to ErrHandler. Nothing is then written for this table, and the
            ' message names the table.
            cnDraleTix.Open()
        End If


        ' The table name is bracketed, with any "]" doubled, so it stays a single identifier. FY
        ' and YearDetail are parameters, and Nothing is sent as an empty string. This query
        ' returns only the rows for this year detail, in ID order.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        ' Both adapters use the same cnDraleTix object, so the two Fill calls run one after the
        ' other on the same open connection.
        Dim myAdapter As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' FY comes from the form-level strFY and not from a parameter of this routine, so it must
        ' be set before the call. AddWithValue takes the parameter type from the String it is
        ' given, so FY is compared as text.
        myAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' YearDetail is the only filter that separates this query from the cumulative one below.
        ' The rows it returns drive the loop, while the unfiltered rows only feed the movement
        ' totals.
        myAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' "strTableName" here is a literal table name inside the DataSet, not the variable's
        ' value.
        myAdapter.Fill(dsTableEligibility, "strTableName")
        ' If the query matches no rows, Fill still creates the named table, with no rows in it.
        ' The loop below then does not run, and the routine neither writes nor records anything.
        dtTableEligibility = dsTableEligibility.Tables("strTableName")
        Dim strSqlQuery As String
        ' This query covers all year details of the FY. It is used only for the cumulative totals
        ' of movement elements.
        strSqlQuery = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        ' A second adapter and a separate DataSet are used so that the same literal table name can
        ' exist in both. If the second Fill used the first DataSet, it would add its rows to the
        ' table already filled there.
        Dim myAdapter1 As New SqlClient.SqlDataAdapter(strSqlQuery, cnDraleTix)
        myAdapter1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' Only FY is bound here. The company and report type are inlined in the SQL text exactly
        ' as in the first query, so both result sets cover the same company and report.
        myAdapter1.Fill(dsAllYearDetails, "strTableName")
        dtAllYearDetails = dsAllYearDetails.Tables("strTableName")

        ' The status label is cleared at the start and then shows each element as it is written.
        ' After the call it holds the last element written by this call, or stays empty if nothing
        ' was written.
        lblStatus2.Text = ""

        ' The axis name and its prefix are passed only when the context is built for a class
        ' member. Contexts for ShareCapitalMember are built by CreateContextReferenceCYPY without
        ' them.
        Dim strAxisName As String = "ClassesOfShareCapitalAxis"
        Dim strElementName As String
        Dim strMemberName As String
        Dim strStartdate As String
        Dim strEndDate As String
        ' The axis must exist in dtTaxonomy, or indexing the empty result raises an error. An
        ' empty prefix only shows the table name, and processing continues.
        Dim strAxisPrefix As String = dtTaxonomy.Select("ElementName='ClassesOfShareCapitalAxis'")(0).Item("Prefix")
        If strAxisPrefix = "" Then
            MsgBox(strTableName)
        End If
        Dim strLastAbstractName As String = ""
        Dim strLastElementName As String = ""
        strMemberName = ""
        Dim strSearchMember As String
        ' The context member is always the summation member passed in, even when strMemberName
        ' changes.
        strSearchMember = strSummationMember
        Dim strElementPrefix As String
        Dim blnGrid As Boolean
        ' dcCummulative is declared outside the loop. Each summing branch for the three known
        ' summation members sets it back to 0 before adding, so a total from an earlier row does
        ' not leak into those cases.
        Dim dcCummulative As Double

        blnElementExist = False

        ' Rows are visited in the ID order of the first query, and each row yields at most one
        ' fact. A row is passed over with no message when any test fails: it is a previous-year
        ' closing balance, a first-year opening balance, an unknown or abstract element, not
        ' mandatory, or a fact already recorded for the same element and context.
        For ElementRowIndex As Integer = 0 To dtTableEligibility.Rows.Count - 1

            ' This check does not depend on the current row. When the TypeOfShare row has an empty
            ' first class for the requested summation member, the sub returns on the first pass
            ' and writes nothing for this table. The filter matches the stored name "TypeOfShare
            ' *" literally, star included, and without such a row the check passes.
            If strSummationMember = "PreferenceSharesMember" Then
                ' Select is rerun on every pass. The test reads only the PreferenceShares1Member
                ' cell of the TypeOfShare row, so a class named only in a later preference column
                ' does not keep the routine going.
                If dtTableEligibility.Select("ElementName='TypeOfShare *'").Length > 0 Then
                    If dtTableEligibility.Select("ElementName='TypeOfShare *'")(0).Item("PreferenceShares1Member").ToString <> "" Then
                    Else
                        ' Exit Sub bypasses ExitHere and the handler. The check fails, if at all,
                        ' before any fact is written, so lnTAG, dtElementTaging and the writer are
                        ' left as the caller passed them.
                        Exit Sub
                    End If
                End If
            ElseIf strSummationMember = "EquitySharesMember" Then
                If dtTableEligibility.Select("ElementName='TypeOfShare *'").Length > 0 Then
                    ' The equity test mirrors the preference one and reads only
                    ' EquityShares1Member. ShareCapitalMember, and any other summation member,
                    ' skips both tests and always goes on to the rows.
                    If dtTableEligibility.Select("ElementName='TypeOfShare *'")(0).Item("EquityShares1Member").ToString = "" Then
                        Exit Sub
                    End If
                End If
            End If
            ' Reset for every row, so one row's decision, including a forced override, never
            ' carries over to the next row.
            bMandatory = False

            strMemberName = ""
            ' ToString turns a DBNull label into an empty string rather than raising an error.
            strElementName = dtTableEligibility.Rows(ElementRowIndex).Item("ElementName").ToString
            ' The " *" marker is removed so the label matches taxonomy names, for example
            ' "TypeOfShare *" becomes "TypeOfShare".
            strElementName = strElementName.Replace("*", "").Trim
            ' Closing balances are skipped when writing previous-year figures.
            If (strElementName.EndsWith("-Closing") And strYearDetail = strPreviousYear) Then

            Else
                ' Strips the row-label suffix to get the taxonomy element name. The lengths are
                ' those of the suffixes including the hyphen: "-Opening" and "-Closing" are 8,
                ' "-Brought Forward" is 16, and "-Carried to Balance Sheet" is 25. Example:
                ' "ShareCapital-Opening" becomes "ShareCapital".
                If strElementName.EndsWith("-Opening") Then
                    ' Opening and closing rows map to the same element name. Only the context
                    ' chosen later differs: an opening balance takes the previous year's instant,
                    ' and a closing balance takes this year's instant.
                    strMemberName = strElementName.Substring(0, strElementName.Length - 8)
                ElseIf strElementName.EndsWith("-Closing") Then
                    strMemberName = strElementName.Substring(0, strElementName.Length - 8)
                ElseIf strElementName.EndsWith("-Brought Forward") Then
                    strMemberName = strElementName.Substring(0, strElementName.Length - 16)
                ElseIf strElementName.EndsWith("-Carried to Balance Sheet") Then
                    ' A carried-to-balance-sheet row keeps its full label only for the context
                    ' test further down. That test checks for opening and brought-forward labels
                    ' but not this one, so such a row is written at the year-end instant.
                    strMemberName = strElementName.Substring(0, strElementName.Length - 25)
                Else
                    ' Labels with none of the four suffixes, including those that only lost the "
                    ' *" marker, are used unchanged as the element name.
                    strMemberName = strElementName
                End If

                ' In a first-year filing, the current-year opening balance is not written.
                If strElementName.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked Then
                Else
                    ' Existence is checked under the name before the renames below. The renamed
                    ' "DuringLastFiveYears" element must also be in dtTaxonomy, or the lookup that
                    ' follows finds no row and the error handler ends the sub.
                    If dtTaxonomy.Select("ElementName ='" & strMemberName & "'").Length = 0 Then
                    Else

                        If strMemberName = "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCash" Then
                            ' These three renamed names are also the ones matched by the forcing
                            ' list for DetailsOfClassesOfShareCapitalFY12. In that table the
                            ' five-year aggregates are therefore always written once their short
                            ' names pass the taxonomy test.
                            strMemberName = "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCashDuringLastFiveYears"
                        ElseIf strMemberName = "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusShares" Then
                            strMemberName = "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusSharesDuringLastFiveYears"
                        ElseIf strMemberName = "AggregateNumberOfSharesBoughtBack" Then
                            strMemberName = "AggregateNumberOfSharesBoughtBackDuringLastFiveYears"
                        End If
                        ' The prefix becomes the namespace prefix of the written element, as
                        ' prefix:name. It is looked up under the renamed name, so that name needs
                        ' its own row in dtTaxonomy.
                        strPrefix = dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("Prefix")
                        ' An empty prefix only shows a message, and the element is still written.
                        If strPrefix = "" Then
                            MsgBox(strMemberName)
                        End If

                        ' Abstract elements carry no value and are never written.
                        If dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("Abstract").ToString.ToLower = "true" Then
                        Else
                            ' Membership in dtMandatory is tested by the exact element name after
                            ' renaming. It decides which of the two branches below sets
                            ' bMandatory.
                            If dtMandatory.Select("ElementName='" & strMemberName & "'").Length > 0 Then
                                bMandatory = True

                            End If
                            ' Declared inside the loop, so the total starts at 0 for every row.
                            Dim dcPYCYInfinity As Double = 0
                            ' Elements outside dtMandatory start from False, and the numeric tests
                            ' in this branch can only switch them on.
                            If Not bMandatory Then

                                ' Only numeric types are summed here. Text and date elements that
                                ' are not in dtMandatory stay unwritten unless an override below
                                ' forces them.
                                Select Case dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("DataType")
                                    ' Both spellings of each data type are listed, so the match
                                    ' holds whichever case the taxonomy table uses.
                                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype" _
                                        , "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure"
                                        ' A summation member other than the three named leaves the
                                        ' row total at 0, so the row test cannot make the element
                                        ' mandatory.
                                        Select Case strSummationMember
                                            Case "EquitySharesMember"
                                                For shearrow As Int16 = 1 To 10

                                                    ' The class columns are EquityShares1Member to
                                                    ' EquityShares10Member and PreferenceShares1Member
                                                    ' to PreferenceShares10Member, and
                                                    ' ShareCapitalMember adds all twenty. DBNull counts
                                                    ' as 0. Val reads only the leading number, so plain
                                                    ' text counts as 0 and "1,000" counts as 1. Example:
                                                    ' equity columns of 100 and 250 with the rest empty
                                                    ' give 350, which is above 0 and makes the element
                                                    ' mandatory. A total of 0 or less does not.
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                Next
                                            Case "PreferenceSharesMember"
                                                For Prefsharerow As Int16 = 1 To 10
                                                    ' Example: preference columns holding 40 and 60 give
                                                    ' 100 for PreferenceSharesMember. Equity figures in
                                                    ' the same row are ignored for this member.
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                Next
                                            Case "ShareCapitalMember"

                                                ' For the total, the ten equity columns are added
                                                ' first and the ten preference columns after them.
                                                ' Example: a row with 350 in equity and 100 in
                                                ' preference gives 450.
                                                For shearrow As Int16 = 1 To 10
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                Next

                                                For Prefsharerow As Int16 = 1 To 10
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                Next
                                        End Select

                                        ' Negative figures reduce the sum. Example: a row holding
                                        ' 300 in one class and -300 in another totals 0, so this
                                        ' test does not make the element mandatory.
                                        If dcPYCYInfinity > 0 Then
                                            bMandatory = True
                                        End If

                                        ' This applies the same cumulative rule as the branch for
                                        ' elements in dtMandatory, but here a positive sum can
                                        ' only turn bMandatory on. A zero sum leaves it as the row
                                        ' total set it. This list also includes
                                        ' ApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefundPrincipal,
                                        ' which the other list does not.
                                        Select Case strMemberName
                                            Case "DecreaseInAmountOfSharesBoughtBack", "NumberOfSharesIssuedAsBonusShares", "NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash", "NumberOfSharesBoughtBack" _
                                                    , "NumberOfSharesIssuedAsOtherPreferentialAllotment", "NumberOfSharesIssuedAsRights", "NumberOfSharesIssuedInOtherPrivatePlacement", "NumberOfSharesIssuedInPublicOffering" _
                                                    , "NumberOfSharesIssuedUnderSchemeOfAmalgamation", "NumberOfOtherIssuesOfShares", "NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities" _
                                                    , "AmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod", "AmountOfOtherIssuesDuringPeriod", "AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod" _
                                                    , "AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod", "AmountOfOtherPreferentialAllotmentIssueDuringPeriod", "AmountOfPublicIssueDuringPeriod" _
                                                    , "AmountOfRightsIssueDuringPeriod", "AmountOfOtherPrivatePlacementIssueDuringPeriod", "AmountOfBonusIssueDuringPeriod", "ForfeitedShares", "AmountOfEmployeeStockOptionPlanIssuedDuringPeriod" _
                                                    , "NumberOfSharesIssuedUnderEmployeeStockOptionPlan", "NumberOfSharesIssuedAsPreferentialAllotmentArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod" _
                                                    , "AmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod", "AmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod" _
                                                    , "NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod", "ApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefundPrincipal"
                                                ' The cumulative sum uses the same columns as the
                                                ' row sum for each summation member, but it adds
                                                ' them over every year-detail row that carries this
                                                ' element name.
                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        strValues = 0
                                                        For shearrow As Int16 = 1 To 10
                                                            ' The loop bound is taken once from the filtered
                                                            ' rows, and each step filters again to read its row.
                                                            ' Example: rows for two year details holding 300 and
                                                            ' 200 in EquityShares1Member give 500.
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                strValues = strValues + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")))
                                                            Next
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        strValues = 0
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                strValues = strValues + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                            Next
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        strValues = 0
                                                        For shearrow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                strValues = strValues + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")))
                                                            Next
                                                        Next
                                                        ' For the total, all equity columns across the rows
                                                        ' are added first and then all preference columns.
                                                        ' Addition is order-free, so the result matches
                                                        ' adding row by row.
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                strValues = strValues + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                            Next
                                                        Next

                                                End Select

                                                If strValues > 0 Then
                                                    bMandatory = True
                                                End If
                                            Case Else
                                        End Select

                                    Case Else

                                End Select
                            Else

                                ' For numeric elements listed in dtMandatory, the listing alone
                                ' does not force output. bMandatory is reset from the row total
                                ' here, and for movement elements from the cumulative total below.
                                ' Only non-numeric listed elements keep the True taken from
                                ' dtMandatory.
                                Select Case dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("DataType")
                                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype" _
                                        , "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure"
                                        Select Case strSummationMember
                                            Case "EquitySharesMember"
                                                For shearrow As Int16 = 1 To 10
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))

                                                Next
                                            Case "PreferenceSharesMember"

                                                For Prefsharerow As Int16 = 1 To 10
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))

                                                Next
                                            Case "ShareCapitalMember"

                                                For shearrow As Int16 = 1 To 10
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))

                                                Next
                                                For Prefsharerow As Int16 = 1 To 10
                                                    dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))

                                                Next

                                        End Select
                                        ' Example: a listed monetary element whose class columns
                                        ' are all empty totals 0 and is switched off here, unless
                                        ' a forced list further down turns it back on.
                                        If dcPYCYInfinity > 0 Then
                                            bMandatory = True
                                        Else
                                            bMandatory = False
                                        End If

                                        ' These movement elements are decided by the sum across
                                        ' every row of dtAllYearDetails with this element name. That
                                        ' covers all year details of the FY, not only the current
                                        ' row, and it overrides the row-based result set just
                                        ' above. Example: an issue of 500 shares in the previous
                                        ' year and none in the current year gives a cumulative
                                        ' 500, so the element is written for both years, with 0 in
                                        ' the current year.
                                        Select Case strMemberName
                                            Case "DecreaseInAmountOfSharesBoughtBack", "NumberOfSharesIssuedAsBonusShares", "NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash", "NumberOfSharesBoughtBack" _
                                                    , "NumberOfSharesIssuedAsOtherPreferentialAllotment", "NumberOfSharesIssuedAsRights", "NumberOfSharesIssuedInOtherPrivatePlacement", "NumberOfSharesIssuedInPublicOffering" _
                                                    , "NumberOfSharesIssuedUnderSchemeOfAmalgamation", "NumberOfOtherIssuesOfShares", "NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities" _
                                                    , "AmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod", "AmountOfOtherIssuesDuringPeriod", "AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod" _
                                                    , "AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod", "AmountOfOtherPreferentialAllotmentIssueDuringPeriod", "AmountOfPublicIssueDuringPeriod" _
                                                    , "AmountOfRightsIssueDuringPeriod", "AmountOfOtherPrivatePlacementIssueDuringPeriod", "AmountOfBonusIssueDuringPeriod", "ForfeitedShares", "AmountOfEmployeeStockOptionPlanIssuedDuringPeriod" _
                                                    , "NumberOfSharesIssuedUnderEmployeeStockOptionPlan", "NumberOfSharesIssuedAsPreferentialAllotmentArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod" _
                                                    , "AmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod", "AmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod" _
                                                    , "NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod"
                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        dcCummulative = 0
                                                        For shearrow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                dcCummulative = dcCummulative + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")))
                                                            Next
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        dcCummulative = 0
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                dcCummulative = dcCummulative + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                            Next
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        dcCummulative = 0
                                                        For shearrow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                dcCummulative = dcCummulative + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("EquityShares" & shearrow.ToString & "Member")))
                                                            Next
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            For intRow As Integer = 0 To dtAllYearDetails.Select("ElementName='" & strMemberName & "'").Length - 1
                                                                dcCummulative = dcCummulative + Val(IIf(IsDBNull(dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtAllYearDetails.Select("ElementName='" & strMemberName & "'")(intRow).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                            Next
                                                        Next
                                                End Select

                                                ' Example: a movement element holding 0 in every
                                                ' year detail of the FY is switched off, even when
                                                ' it is listed in dtMandatory and this row's own
                                                ' total was positive only through an offsetting
                                                ' negative elsewhere.
                                                If dcCummulative > 0 Then
                                                    bMandatory = True
                                                Else
                                                    bMandatory = False
                                                End If
                                            Case Else
                                        End Select

                                    Case Else

                                End Select

                            End If



                            ' These overrides run after the value checks. ParValuePerShare is
                            ' never written by this routine, and the listed elements are written
                            ' even when every class column is empty, giving 0.
                            Select Case strMemberName
                                'Specific Conditions for PaidUp Capital Tab elements follows here
                                Case "ParValuePerShare"
                                    bMandatory = False
                                Case "NumberOfSharesSubscribedButNotFullyPaid", "ValueOfSharesSubscribedButNotFullyPaid", "NumberOfSharesOutstanding", "IncreaseDecreaseInNumberOfSharesOutstanding", "IncreaseDecreaseInShareCapital", "SharesInCompanyHeldByHoldingCompanyOrUltimateHoldingCompanyOrByItsSubsidiariesOrAssociates"
                                    ' These forced names apply to every table this routine is
                                    ' called for. The rules that follow apply only to
                                    ' DetailsOfClassesOfShareCapitalFY12.
                                    bMandatory = True
                                Case "ShareCapital"
                                    ' ShareCapital is forced, so its opening, closing or plain row
                                    ' is always written once it has passed the earlier skips for
                                    ' first-year openings and previous-year closings.
                                    bMandatory = True
                                Case "TypeOfShare", "NumberOfSharesAuthorised", "ValueOfSharesAuthorised" _
                                        , "NumberOfSharesIssued", "ValueOfSharesIssued", "NumberOfSharesSubscribedAndFullyPaid" _
                                        , "ValueOfSharesSubscribedAndFullyPaid", "NumberOfSharesSubscribed" _
                                        , "ValueOfSharesSubscribed", "NumberOfSharesPaidUp", "ValueOfSharesCalled", "ValueOfSharesPaidUp"
                                    bMandatory = True
                            End Select


                            ' The extra forcing rules below apply only to the table
                            ' DetailsOfClassesOfShareCapitalFY12.
                            If strTableName = "DetailsOfClassesOfShareCapitalFY12" Then
                                Select Case strMemberName
                                    'CY code starts
                                    Case "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusSharesDuringLastFiveYears", "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCashDuringLastFiveYears", "AggregateNumberOfSharesBoughtBackDuringLastFiveYears"
                                        bMandatory = True
                                        Exit Select
                                    Case "ForfeitedShares", "ApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefundAndInterestAccruedThereon" _
                                        , "AmountOfOtherIssuesDuringPeriod", "AggregateAmountOfIncreaseInShareCapitalDuringPeriod" _
                                        , "NumberOfOtherIssuesOfShares", "NumberOfSharesProposedToBeIssued" _
                                        , "DescriptionOfTermsOfSharesReservedForIssueUnderOptionsAndContractsOrCommitmentsForSaleOfSharesOrDisinvestment", "TermsOfSecuritiesConvertibleIntoEquityPreferenceSharesIssuedAlongWithEarliestDateOfConversionInDescendingOrderStartingFromFarthestSuchDateTextBlock" _
                                        , "TermsAndConditionsOfSharesPendingAllotment", "DescriptionOfWhetherCompanyHaveSufficientAuthorisedCapitalToCoverProposedShareCapitalAmountResultingFromAllotment", "OverDuePeriodForWhichApplicationMoneyIsPendingPriorToAllotmentOfShares", "ReasonForOverDuePeriodForWhichApplicationMoneyIsPendingPriorToAllotmentOfShares"
                                        ' These elements are forced for every summation member in
                                        ' this table. That includes text elements, which would
                                        ' otherwise stay unwritten because they get no numeric
                                        ' test.
                                        bMandatory = True
                                    Case "OtherDecreaseInAmountOfShares", "DecreaseInShareCapitalDuringPeriod", "OtherDecreaseInNumberOfShares", "DecreaseInNumberOfSharesDuringPeriod", "IncreaseDecreaseInNumberOfSharesOutstanding"
                                        ' Decreases are forced for every summation member, whereas
                                        ' redemptions and conversion placements depend on the kind
                                        ' of share.
                                        bMandatory = True
                                        Exit Select
                                    ' Redemption figures are forced for preference shares. For the
                                    ' total they are forced only when the TypeOfShare row names a
                                    ' first preference class.
                                    Case "DecreaseInAmountOfSharesRedeemed", "NumberOfSharesRedeemed"
                                        ' For EquitySharesMember neither redemption element is
                                        ' forced, so it is written only if the value tests have
                                        ' already set the flag.
                                        If strSummationMember = "PreferenceSharesMember" Then

                                            bMandatory = True
                                        ElseIf strSummationMember = "ShareCapitalMember" Then
                                            ' This is the same TypeOfShare test the routine runs
                                            ' at the start of each pass, and here it decides
                                            ' whether the total reports redemptions.
                                            If dtTableEligibility.Select("ElementName='TypeOfShare *'").Length > 0 Then
                                                If dtTableEligibility.Select("ElementName='TypeOfShare *'")(0).Item("PreferenceShares1Member").ToString <> "" Then
                                                    bMandatory = True
                                                End If
                                            End If

                                        End If
                                    Case "AmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod", _
                                         "NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod"
                                        ' Private placements arising from conversion follow the
                                        ' same rule as redemptions. They are always forced for
                                        ' preference shares, and for the total only when a first
                                        ' preference class is named.
                                        If strSummationMember = "PreferenceSharesMember" Then

                                            bMandatory = True
                                        ElseIf strSummationMember = "ShareCapitalMember" Then
                                            If dtTableEligibility.Select("ElementName='TypeOfShare *'").Length > 0 Then
                                                If dtTableEligibility.Select("ElementName='TypeOfShare *'")(0).Item("PreferenceShares1Member").ToString <> "" Then
                                                    bMandatory = True
                                                End If
                                            End If

                                        End If
                                    ' The allotment date comes from the first equity class, or
                                    ' else from the first preference class. It is kept in
                                    ' strEndDate until the fact is written, and strEndDate is
                                    ' cleared only here.
                                    Case "PeriodBeforeWhichSharesAreToBeAllotted"
                                        strEndDate = ""
                                        ' A DBNull cell is treated as empty, so a row with no
                                        ' equity value falls through to the preference column.
                                        If IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares1Member")), "", dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares1Member")) <> "" Then
                                            bMandatory = True
                                            ' The cell is kept as stored and is parsed as a date
                                            ' only when the fact is written, so any non-empty
                                            ' value passes this test.
                                            strEndDate = IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares1Member")), "", dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares1Member"))
                                        ElseIf IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares1Member")), "", dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares1Member")) <> "" Then
                                            bMandatory = True
                                            ' This branch runs only when the preference cell is
                                            ' neither DBNull nor empty, so its fallback of 0 is
                                            ' never taken and the stored value is used.
                                            strEndDate = IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares1Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares1Member"))
                                        End If
                                    Case "RightsPreferencesAndRestrictionsAttachingToClassOfShareCapital"
                                        ' Any other summation member leaves the flag as the
                                        ' earlier tests set it.
                                        If strSummationMember = "EquitySharesMember" Or strSummationMember = "PreferenceSharesMember" Or strSummationMember = "ShareCapitalMember" Then
                                            bMandatory = True
                                        End If
                                End Select

                                'CY code ends
                            End If


                            ' TypeOfShare is never written here. AmountPerShareCalled is matched
                            ' on the row label before suffix stripping.
                            If strMemberName = "TypeOfShare" Or strElementName = "AmountPerShareCalled" Then

                            Else

                                ' When the flag is False, the row ends here with no output and no
                                ' record, so the same element and context can still be written
                                ' later from another row or table.
                                If bMandatory Then

                                    ' Cleared before the period tests. An element whose PeriodType
                                    ' is neither duration nor instant gets an empty id, and its
                                    ' fact is then written without a contextRef.
                                    strStartElement = ""

                                    ' Only the PeriodType values duration and instant choose a
                                    ' context.
                                    If dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("PeriodType") = "duration" Then
                                        ' The total uses the context built by
                                        ' CreateContextReferenceCYPY from the period letter and
                                        ' year alone. Other summation members use
                                        ' CreateContextReferenceNew, which is also given the axis
                                        ' and the member.
                                        If strSearchMember = "ShareCapitalMember" Then
                                            ' Example: a strYearDetail ending in 2018 gives the
                                            ' context id D2018 for a duration fact of the total.
                                            CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                            strStartElement = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                        Else
                                            CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContextRefence, textWriter _
                                                                      , strSearchMember, strAxisPrefix, strAxisName, strSearchMember, "", "", "", "", "", "", False, "")
                                            ' The class-member id joins the period part and
                                            ' strContextRefence with a hyphen, for example D2018-
                                            ' followed by that reference. This id serves both as
                                            ' the contextRef and as the key of the duplicate
                                            ' check.
                                            strStartElement = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContextRefence
                                        End If
                                    ElseIf dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("PeriodType") = "instant" Then
                                        ' Opening and brought-forward balances are instants at the
                                        ' end of the previous year, taken as the last four
                                        ' characters of strYearDetail minus one. Example: a year
                                        ' detail ending in 2017 gives context I2016, or I2016-
                                        ' followed by strContextRefence for a class member. Those
                                        ' four characters must be numeric, or the conversion fails
                                        ' and the error handler ends the sub.
                                        If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                            If strSearchMember = "ShareCapitalMember" Then
                                                CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                                strStartElement = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString
                                            Else
                                                CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strContextRefence, textWriter _
                                                                          , strSearchMember, strAxisPrefix, strAxisName, strSearchMember, "", "", "", "", "", "", False, "")
                                                strStartElement = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strContextRefence
                                            End If
                                        Else
                                            If strSearchMember = "ShareCapitalMember" Then
                                                ' Closing balances, carried-to-balance-sheet rows
                                                ' and plain instant elements use the instant of this
                                                ' year detail. Example: a year detail ending in 2018
                                                ' gives I2018.
                                                CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                                strStartElement = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                            Else
                                                CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContextRefence, textWriter _
                                                                      , strSearchMember, strAxisPrefix, strAxisName, strSearchMember, "", "", "", "", "", "", False, "")
                                                strStartElement = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContextRefence
                                            End If
                                        End If
                                    End If

                                    ' A fact already recorded for this element and context is not
                                    ' written again, whether it came from this table or an earlier
                                    ' one, so the first table to write it wins. TableName is
                                    ' stored but is not part of the match.
                                    If dtElementTaging.Select("ElementName ='" & strMemberName & "' And ContextRefence ='" & strStartElement & "'").Length > 0 Then

                                    Else
                                        ' lnTAG is ByRef and shared across calls, which keeps each
                                        ' id unique within the document.
                                        lnTAG = lnTAG + 1
                                        ' The element stays open until WriteEndElement after the
                                        ' value, so every attribute has to be written before any
                                        ' content.
                                        textWriter.WriteStartElement(strPrefix & ":" & strMemberName)
                                        blnElementExist = True
                                        lblStatus2.Text = "Writing Taxonomy Element : " & strMemberName
                                        ' Lets the form repaint the status label during a long
                                        ' write.
                                        System.Windows.Forms.Application.DoEvents()
                                        ' Example: lnTAG at 41 on entry becomes 42, and the fact
                                        ' gets the id TAG42. The same text is stored as TAGName in
                                        ' the record.
                                        textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                        ' Monetary amounts and share counts use the caller's
                                        ' precision. Percentages get 4 decimals, decimal and pure
                                        ' items get 2, and per-share values get INF. Other types
                                        ' get no decimals attribute.
                                        Select Case dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                textWriter.WriteAttributeString("decimals", strDecimals)
                                            Case "num:percentItemType", "num:percentitemtype"
                                                textWriter.WriteAttributeString("decimals", "4")
                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                textWriter.WriteAttributeString("decimals", "2")
                                            Case "num:perShareItemType", "num:pershareitemtype"
                                                textWriter.WriteAttributeString("decimals", "INF")
                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                textWriter.WriteAttributeString("decimals", strDecimals)
                                            Case Else

                                        End Select
                                        ' An empty id leaves the contextRef attribute out rather
                                        ' than writing it with an empty value.
                                        If strStartElement <> "" Then
                                            textWriter.WriteAttributeString("contextRef", strStartElement)
                                        Else

                                        End If
                                        ' The written value is recomputed from the current row
                                        ' only. The cumulative totals used to decide mandatory
                                        ' status are never written.
                                        dcPYCYInfinity = 0
                                        ' A second switch on the same data type sets unitRef and
                                        ' writes the value. Each numeric case sums the current row
                                        ' again, using the same columns as the eligibility test.
                                        Select Case dtTaxonomy.Select("ElementName='" & strMemberName & "'")(0).Item("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next

                                                End Select

                                                ' Only monetary facts pass through
                                                ' ConvertToActualAmount with the company's rounding
                                                ' level. Shares, per-share and decimal values are
                                                ' written as summed.
                                                lnvalues = ConvertToActualAmount(strCompanyLevelsOfRounding, dcPYCYInfinity)
                                                ' The Double is turned into text by Visual Basic's
                                                ' implicit conversion, so the written form follows
                                                ' that conversion rather than a fixed number format.
                                                textWriter.WriteString(lnvalues)


                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")


                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next

                                                End Select

                                                lnvalues = dcPYCYInfinity
                                                textWriter.WriteString(lnvalues)


                                            Case "num:perShareItemType", "num:pershareitemtype"
                                                ' Per-share values use unitRef INRPerShare and
                                                ' decimals INF. For the total, the equity and
                                                ' preference per-share figures are added together
                                                ' before writing.
                                                textWriter.WriteAttributeString("unitRef", "INRPerShare")

                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next

                                                End Select

                                                lnvalues = dcPYCYInfinity
                                                textWriter.WriteString(lnvalues)

                                            Case "num:percentItemType", "num:percentitemtype"
                                                ' Percent items use unitRef Pure, the same unit as
                                                ' pure items.
                                                textWriter.WriteAttributeString("unitRef", "Pure")

                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                End Select

                                                ' Percentages are stored as whole percents and
                                                ' written as fractions. Example: 12.5 is written as
                                                ' 0.125.
                                                lnvalues = dcPYCYInfinity * 0.01
                                                textWriter.WriteString(lnvalues)

                                            Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                                ' Pure items also use unitRef Pure and are scaled by
                                                ' 0.01 like percentages. Example: a summed 50 is
                                                ' written as 0.5.
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                End Select

                                                lnvalues = dcPYCYInfinity * 0.01
                                                textWriter.WriteString(lnvalues)
                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                ' Share counts use unitRef Shares. Example: equity
                                                ' class counts of 10000 and 5000 give 15000, written
                                                ' as is.
                                                textWriter.WriteAttributeString("unitRef", "Shares")

                                                Select Case strSummationMember
                                                    Case "EquitySharesMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                    Case "PreferenceSharesMember"
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                    Case "ShareCapitalMember"
                                                        For shearrow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("EquityShares" & shearrow.ToString & "Member")))
                                                        Next
                                                        For Prefsharerow As Int16 = 1 To 10
                                                            dcPYCYInfinity = dcPYCYInfinity + Val(IIf(IsDBNull(dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")), 0, dtTableEligibility.Rows(ElementRowIndex).Item("PreferenceShares" & Prefsharerow.ToString & "Member")))
                                                        Next
                                                End Select


                                                lnvalues = dcPYCYInfinity
                                                textWriter.WriteString(lnvalues)
                                            ' Date items get no unitRef, and no decimals attribute
                                            ' was written for them above.
                                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                Select Case strMemberName
                                                    Case "PeriodBeforeWhichSharesAreToBeAllotted"
                                                        ' strEndDate is set only by the
                                                        ' DetailsOfClassesOfShareCapitalFY12 rule for this
                                                        ' element. In any other table it is still Nothing,
                                                        ' which Visual Basic compares as equal to an empty
                                                        ' string, so the fact is written with no content.
                                                        If strEndDate <> "" Then
                                                            ' CDate parses the stored text with the current
                                                            ' culture, and the fact is written as yyyy-MM-dd.
                                                            ' Other date elements get empty content.
                                                            textWriter.WriteString(CDate(strEndDate).ToString("yyyy-MM-dd"))
                                                        End If
                                                End Select

                                            ' Text, and every other type not named above, gets no
                                            ' unitRef and no decimals.
                                            Case Else
                                                If strMemberName = "TypeOfShare" Then
                                                    Select Case strSummationMember
                                                        Case "EquitySharesMember"
                                                            textWriter.WriteString("Equity")
                                                        Case "PreferenceSharesMember"
                                                            textWriter.WriteString("Preference")
                                                        Case "ShareCapitalMember"
                                                            textWriter.WriteString("EquityAndPreference")
                                                        Case Else
                                                            textWriter.WriteString("")
                                                    End Select
                                                Else
                                                    ' Forced description and terms elements land here
                                                    ' and are written with empty content. Their text is
                                                    ' not read from the row.
                                                    textWriter.WriteString("")
                                                End If
                                        End Select

                                        ' The fact is closed before its record is added, so a
                                        ' failure while recording still leaves a complete element
                                        ' in the output.
                                        textWriter.WriteEndElement()
                                        ' Cleared as soon as the element is closed, so a later
                                        ' error does not make the handler close an element that
                                        ' belongs to the caller.
                                        blnElementExist = False

                                        ' The duplicate check above relies on this record, for
                                        ' later rows and for later calls.
                                        oRow = dtElementTaging.NewRow
                                        oRow.Item("ElementName") = strMemberName
                                        oRow.Item("TAGName") = "TAG" & lnTAG.ToString
                                        oRow.Item("ContextRefence") = strStartElement
                                        oRow.Item("TableName") = strTableName

                                        ' CompanyID comes from the form-level intCompanyID, the
                                        ' same value that filters both queries.
                                        oRow.Item("CompanyID") = intCompanyID
                                        ' The added row is seen at once by the next Select on
                                        ' dtElementTaging, so a second row for the same element
                                        ' and context in this same table is passed over.
                                        dtElementTaging.Rows.Add(oRow)

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        blnElementExist = False
' The handler resumes here, and reaching this point by either path simply leaves the routine.
ExitHere:
        Exit Sub
ErrHandler:
        ' blnElementExist is True only while a fact element is open, so an error then closes
        ' that element on the writer before the message is shown.
        If blnElementExist = True Then
            textWriter.WriteEndElement()
        End If
        ' Err.Description carries the runtime error, for example the index error raised when an
        ' element or the axis has no row in dtTaxonomy.
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and leaves through ExitHere. Rows after the failing one are not
        ' processed, while facts already written, their records and the increased lnTAG all
        ' remain.
        Resume ExitHere
    End Sub
End Class
