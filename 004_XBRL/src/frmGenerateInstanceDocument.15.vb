' Writes the XBRL facts of one schedule table whose rows are members of a single axis. It loads
' the company's rows for the filing year, report type and one year detail, plus the rows of every
' year detail of that year for cross-year sums. Each qualifying row, and each column that maps to
' a non-abstract taxonomy element, passes general and table-specific rules that decide whether a
' fact is written. A written fact gets a context, a running TAG id from the caller's counter,
' decimals, a unit and a typed value. It is then logged in dtElementTaging, which blocks duplicate
' element-context pairs and feeds later previous-year checks.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.IO
Imports System.Xml
Imports Microsoft.Office.Interop
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.ComponentModel
Imports RestSharp
Imports Newtonsoft
Imports Newtonsoft.Json

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form
#Region "Code for Writing Rest - Only Lineitems"
    ''' <summary>
    ''' Called once per table and year detail; lnTAG is ByRef so fact ids keep counting across
    ''' calls, and textWriter must already be positioned inside the instance root so facts and
    ''' contexts land as its children. strConitionElement names a column that decides whether a
    ''' whole member row is kept, and blnIntangibleMaterialSummary swaps the table query for a
    ''' per-member total of intangible asset carrying amounts.
    ''' </summary>
    Private Sub WriteScheduleDetailsWithOneAxisAndMembers(ByVal strTableName As String, ByVal strAxis1 As String,
                                                            ByRef textWriter As System.Xml.XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String,
                                                            ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "", Optional blnIntangibleMaterialSummary As Boolean = False)
        ' Any runtime error, including an empty taxonomy lookup indexed with (0), jumps to the
        ' handler at the end, which reports it and leaves the sub, so rows after the failing one
        ' are not written in that call.
        On Error GoTo ERR_Renamed
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' Cleared so the label shows only elements written by this call.
        lblStatus2.Text = ""
        Dim dsSum As New DataSet
        Dim dtSum As New DataTable
        ' True only between WriteStartElement and WriteEndElement of one fact, so the error
        ' handler knows whether it must close an element to keep the XML nesting balanced.
        Dim blnElementOpen As Boolean = False
        ' The shared connection is reopened from the stored connection string when it is closed or
        ' broken; an open connection is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Rows are ordered by ID so facts come out in the order the rows were entered; company and
        ' report type are inlined while FY and YearDetail go in as parameters.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        ' Same filter without YearDetail, so dtSum holds this member's rows for every year detail
        ' of the year. The sums below use it so a member that is zero in one year but not in
        ' another is kept in both, e.g. 0 this year plus 500 last year gives 500 and the member
        ' stays.
        Dim strSumSQL As String = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        ' The summary mode groups the intangible-asset table by member, keeps only positive
        ' carrying amounts and aliases the member column as MemberName, so the loop below sees the
        ' same MemberName column it reads for ordinary tables. Only the three selected columns are
        ' then candidates for facts.
        If blnIntangibleMaterialSummary Then
            StrSql = "Select MaterialIndividualIntangibleAssetsMember,MaterialIndividualIntangibleAssetsMember as MemberName,Sum(Convert(float,CarryingAmountOfMaterialIntangibleAsset)) CarryingAmountOfMaterialIntangibleAsset From [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets] Where CompanyID =" & intCompanyID.ToString & " And ReportType = " & intNatureOfReport.ToString & " And FY = @FY And YearDetail = @YearDetail and Convert(float,CarryingAmountOfMaterialIntangibleAsset)>0 Group by MaterialIndividualIntangibleAssetsMember,MaterialIndividualIntangibleAssetsMember"
            strSumSQL = "Select MaterialIndividualIntangibleAssetsMember,MaterialIndividualIntangibleAssetsMember as MemberName,Sum(Convert(float,CarryingAmountOfMaterialIntangibleAsset)) CarryingAmountOfMaterialIntangibleAsset From [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets] Where CompanyID =" & intCompanyID.ToString & " And ReportType = " & intNatureOfReport.ToString & " And FY = @FY and Convert(float,CarryingAmountOfMaterialIntangibleAsset)>0 Group by MaterialIndividualIntangibleAssetsMember,MaterialIndividualIntangibleAssetsMember"
        End If

        Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' A Nothing year is sent as an empty string, so the query runs and simply matches no rows
        ' instead of failing on a missing parameter value.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' The DataSet table is named with the literal text "strTableName" and read back by that
        ' same literal on the next line; both datasets use the name independently.
        da.Fill(ds, "strTableName")
        dt = ds.Tables("strTableName")
        Dim daSum As New SqlClient.SqlDataAdapter(strSumSQL, cnDraleTix)
        ' The sum query has no @YearDetail placeholder, so only @FY is bound here.
        daSum.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daSum.Fill(dsSum, "strTableName")
        dtSum = dsSum.Tables("strTableName")

        Dim drElementTaging As DataRow
        Dim strContextRef As String
        Dim strContextReffence As String
        Dim strFPName As String
        Dim strElementName As String = ""
        Dim strPrefix As String
        Dim blnContinue As Boolean
        Dim i As Integer
        Dim j As Integer
        ' Short index for the dtSum loops, reused by every sum below.
        Dim k As Short

        ' Takes the namespace prefix of the axis from the first taxonomy match; this prefix is
        ' passed into every member context built below.
        Dim strAxisPrefix As String = dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix")
        Dim strMemberName As String = ""
        ' An axis with no prefix only shows the table name as a warning; processing continues with
        ' the empty prefix.
        If strAxis1 <> "" And strAxisPrefix = "" Then
            MsgBox(strTableName)
        End If

        ' An empty result leaves this loop with no iterations and the sub writes nothing.
        For i = 0 To dt.Rows.Count - 1
            ' Reset for each row; it is passed to CreateContextReferenceNew and then used as the
            ' suffix of the member context id, so a value from the previous row must not leak in.
            strMemberName = ""
            ' A row is processed only when its MemberName ends with "Member"; for the CSR
            ' net-profit table the word may appear anywhere in the name. A null name counts as
            ' empty and the row is skipped by falling past this If rather than by the NextMember
            ' jump.
            If (IIf(IsDBNull(dt.Rows(i)("MemberName")), "", dt.Rows(i)("MemberName")).EndsWith("Member") Or (strTableName = "NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears" And IIf(IsDBNull(dt.Rows(i)("MemberName")), "", dt.Rows(i)("MemberName")).ToString.Contains("Member"))) Then
                strFPName = dt.Rows(i)("MemberName")
                ' Asterisks and surrounding spaces are stripped, e.g. "*DoubtfulMember " becomes
                ' "DoubtfulMember"; this cleaned name is the member used in contexts and in the
                ' dtSum filters.
                strFPName = strFPName.Replace("*", "").Trim()
                ' For long-term receivables a row whose condition column is zero or blank is kept
                ' only when the same column summed over all year details of this member is
                ' positive; otherwise the whole member row is skipped.
                If strTableName = "NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12" Then
                    If strConitionElement <> "" Then
                        ' Null counts as zero, and Val turns non-numeric text into zero, so text
                        ' in the condition column behaves like an empty value here.
                        If Val(IIf(IsDBNull(dt.Rows(i)(strConitionElement)), 0, dt.Rows(i)(strConitionElement))) = 0 Then
                            Dim decSum As Double = 0
                            ' The filter is evaluated again for each k, so the bound and the rows
                            ' summed come from the same set; a member with no rows in dtSum gives
                            ' a sum of zero and is skipped.
                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)(strConitionElement))
                            Next
                            If decSum <= 0 Then
                                GoTo NextMember
                            End If
                        End If
                    End If
                ElseIf strTableName = "NotesSubclassificationFY12-DetailsTradeReceivablesFY12" Or strTableName = "DisclosuresDirectorReport-DetailsOfShareholdingPattern" Then
                    If strConitionElement <> "" Then
                        If strTableName = "DisclosuresDirectorReport-DetailsOfShareholdingPattern" Then
                            If Val(IIf(IsDBNull(dt.Rows(i)("NumberOfDematSharesHeld-Opening")), 0, dt.Rows(i)("NumberOfDematSharesHeld-Opening"))) = 0 And _
                                Val(IIf(IsDBNull(dt.Rows(i)("NumberOfPhysicalSharesHeld-Opening")), 0, dt.Rows(i)("NumberOfPhysicalSharesHeld-Opening"))) = 0 And _
                                Val(IIf(IsDBNull(dt.Rows(i)("NumberOfSharesHeld-Opening")), 0, dt.Rows(i)("NumberOfSharesHeld-Opening"))) = 0 And _
                                Val(IIf(IsDBNull(dt.Rows(i)("NumberOfSharesHeld-Closing")), 0, dt.Rows(i)("NumberOfSharesHeld-Closing"))) = 0 Then
                            End If
                        Else
                            ' Same cross-year rule as for long-term receivables: a zero row
                            ' survives only if its member has a positive total in some year
                            ' detail, which keeps the set of members identical across the current
                            ' and previous year.
                            If Val(IIf(IsDBNull(dt.Rows(i)(strConitionElement)), 0, dt.Rows(i)(strConitionElement))) = 0 Then
                                Dim decSum As Double = 0
                                For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                    decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)(strConitionElement))
                                Next
                                If decSum <= 0 Then
                                    GoTo NextMember
                                End If
                            End If
                        End If
                    End If
                ElseIf strTableName = "DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany" Then
                    If strConitionElement <> "" Then
                        If strTableName = "DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany" Then
                            If Val(IIf(IsDBNull(dt.Rows(i)("PrincipalAmount-Closing")), 0, dt.Rows(i)("PrincipalAmount-Closing"))) = 0 And _
                                Val(IIf(IsDBNull(dt.Rows(i)("Indebtedness-Closing")), 0, dt.Rows(i)("Indebtedness-Closing"))) = 0 Then
                            End If
                        Else
                            If Val(IIf(IsDBNull(dt.Rows(i)(strConitionElement)), 0, dt.Rows(i)(strConitionElement))) = 0 Then
                                Dim decSum As Double = 0
                                For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                    decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)(strConitionElement))
                                Next
                                If decSum <= 0 Then
                                    GoTo NextMember
                                End If
                            End If
                        End If
                    End If
                Else
                    ' For every other table a condition column only has to hold a non-blank value;
                    ' a blank or null value skips the member row without any cross-year check.
                    If strConitionElement <> "" Then
                        If IIf(IsDBNull(dt.Rows(i)(strConitionElement)), "", dt.Rows(i)(strConitionElement)) <> "" Then
                        Else
                            GoTo NextMember
                        End If
                    End If
                End If

                ' Every column is a candidate fact; columns with no taxonomy element of the same
                ' derived name, such as keys and MemberName, are dropped by the lookup below.
                For j = 0 To dt.Columns.Count - 1
                    blnContinue = False
                    strElementName = ""
                    strContextReffence = dt.Columns(j).ColumnName
                    ' The cleaned column name is used both to read the cell and, after suffix
                    ' removal, as the element name.
                    strContextReffence = strContextReffence.Replace("*", "").Trim()
                    ' Period suffixes are cut by their exact lengths: "-Opening" and "-Closing"
                    ' are 8 characters, "-Brought Forward" 16 and "-Carried to Balance Sheet" 25,
                    ' so "PrincipalAmount-Opening" becomes element "PrincipalAmount" while the
                    ' suffix still decides the period below.
                    If strContextReffence.EndsWith("-Opening") Then
                        strElementName = strContextReffence.Substring(0, strContextReffence.Length - 8)
                    ElseIf strContextReffence.EndsWith("-Closing") Then
                        strElementName = strContextReffence.Substring(0, strContextReffence.Length - 8)
                    ElseIf strContextReffence.EndsWith("-Brought Forward") Then
                        strElementName = strContextReffence.Substring(0, strContextReffence.Length - 16)
                    ElseIf strContextReffence.EndsWith("-Carried to Balance Sheet") Then
                        strElementName = strContextReffence.Substring(0, strContextReffence.Length - 25)
                    Else
                        strElementName = strContextReffence
                    End If
                    ' In a first-year filing there is no earlier balance, so opening columns are
                    ' skipped for the current year detail; "-Brought Forward" columns are not
                    ' covered by this rule.
                    If Not (strContextReffence.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True) Then
                        ' Only columns whose derived name exists in the taxonomy can become facts.
                        If dtTaxonomy.Select("ElementName ='" & strElementName & "'").Length <> 0 Then
                            strPrefix = dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Prefix")
                            ' A missing element prefix is only shown as a message; the element is
                            ' still processed.
                            If strPrefix = "" Then
                                MsgBox(strElementName)
                            End If
                            ' Abstract elements are never written; everything else in this column
                            ' is nested under the Else.
                            If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Abstract").ToString.ToLower = "true" Then
                            Else
                                ' Mandatory elements are selected regardless of their value; later
                                ' table rules can still switch them off.
                                If dtMandatory.Select("ElementName='" & strElementName & "'").Length > 0 Then
                                    blnContinue = True
                                End If
                                ' This element is always selected; the value test below runs only
                                ' for other elements not already selected as mandatory.
                                If strElementName = "PercentageOfChangeInSharesHeldDuringYear" Then
                                    blnContinue = True
                                Else
                                    If blnContinue = False Then
                                        ' A blank or null cell is never selected by this general
                                        ' rule.
                                        If CStr(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))) <> "" Then
                                            Dim strDataType = dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                            ' Numeric types are matched in both letter cases; for
                                            ' them a value must be non-zero, e.g. "0.00" is
                                            ' dropped and "12" is kept, while text, date and
                                            ' boolean values only need to be non-blank.
                                            If strDataType = "xbrli:monetaryItemType" Or strDataType = "xbrli:monetaryitemtype" _
                                              Or strDataType = "num:perShareItemType" Or strDataType = "num:pershareitemtype" _
                                              Or strDataType = "xbrli:sharesItemType" Or strDataType = "xbrli:sharesitemtype" _
                                              Or strDataType = "num:percentItemType" Or strDataType = "num:percentitemtype" _
                                              Or strDataType = "xbrli:decimalItemType" Or strDataType = "xbrli:decimalitemtype" _
                                              Or strDataType = "pure" Or strDataType = "xbrli:pureItemType" Or strDataType = "xbrli:pureitemtype" Then
                                                If Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))) <> 0 Then
                                                    blnContinue = True
                                                End If
                                            Else
                                                blnContinue = True
                                            End If
                                        End If
                                    End If
                                End If
                                ' The table rules below run after the general decision and can
                                ' both force a fact on and force it off; they run in sequence, so
                                ' a later rule overrides an earlier one for the same element.
                                If strTableName = "NotesSubclassificationFY12-DetailsTradeReceivablesFY12" Then
                                    Select Case strElementName
                                        Case "TradeReceivablesDueByFirmsInWhichAnyDirectorIsPartner", "TradeReceivablesDueByDirectors", "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector", "TradeReceivablesDueByOtherOfficers", "TradeReceivablesDueByOthers", "TradeReceivablesDueByDirectorsOtherOfficersOrOthers"
                                            ' For the security-classification member, of the
                                            ' elements listed in this Case only
                                            ' TradeReceivablesDueByOtherOfficers can survive, and
                                            ' only when non-zero; every other listed element is
                                            ' then forced off by the next check.
                                            If strFPName = "ClassificationOfAssetsBasedOnSecurityMember" Then
                                                If Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))) <> 0 Then
                                                    blnContinue = True
                                                Else
                                                    blnContinue = False
                                                End If
                                                If strElementName = "TradeReceivablesDueByDirectors" Or strElementName = "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector" Or strElementName = "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector" Or strElementName = "TradeReceivablesDueByFirmsInWhichAnyDirectorIsPartner" Or strElementName = "TradeReceivablesDueByOthers" Or strElementName = "TradeReceivablesDueByDirectorsOtherOfficersOrOthers" Or strElementName = "TradeReceivablesDueByDirectorsOtherOfficersOrOthers" Then
                                                    blnContinue = False
                                                End If
                                            Else
                                                ' For the three condition members the director,
                                                ' officer and firm-or-company elements are forced on
                                                ' even when zero; the other listed elements keep the
                                                ' general decision.
                                                If strFPName = "DoubtfulMember" Or strFPName = "UnsecuredConsideredGoodMember" Or strFPName = "SecuredConsideredGoodMember" Then
                                                    If strElementName = "TradeReceivablesDueByDirectors" Or strElementName = "TradeReceivablesDueByOtherOfficers" Or strElementName = "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector" Then
                                                        blnContinue = True
                                                    End If
                                                End If
                                            End If
                                        ' These two are written for every member of this table,
                                        ' zero or not.
                                        Case "AllowanceForBadAndDoubtfulDebts", "TradeReceivablesGross"
                                            blnContinue = True
                                        ' Forced off for the security member; for the three
                                        ' condition members it is forced on when its total over
                                        ' all year details is positive. Otherwise the general
                                        ' decision stands, since nothing here sets it to false.
                                        Case "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector"
                                            If strFPName = "ClassificationOfAssetsBasedOnSecurityMember" Then
                                                blnContinue = False
                                            Else
                                                If strFPName = "DoubtfulMember" Or strFPName = "UnsecuredConsideredGoodMember" Or strFPName = "SecuredConsideredGoodMember" Then
                                                    Dim decSum As Double = 0

                                                    For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                        decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector"))
                                                    Next
                                                    If decSum > 0 Then
                                                        blnContinue = True
                                                    End If
                                                    ' In the previous-year pass the fact is also forced
                                                    ' on when this element was already tagged with the
                                                    ' context id "I", the first four characters of
                                                    ' strFY, a hyphen and the member name, so a fact
                                                    ' reported for one year is matched in the other.
                                                    If strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='" & "TradeReceivablesDueByPrivateCompaniesInWhichAnyDirectorIsDirector" & "' And ContextRefence = 'I" & Microsoft.VisualBasic.Left(strFY, 4) & "-" & strFPName & "'").Length > 0 Then
                                                        blnContinue = True
                                                    End If
                                                End If
                                            End If
                                        ' Selected when the gross amount of this member summed
                                        ' over all year details is positive, or by the same
                                        ' previous-year tag check as above.
                                        Case "TradeReceivables"
                                            Dim decSum As Double = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("TradeReceivablesGross"))
                                            Next
                                            If decSum > 0 Then
                                                blnContinue = True
                                            End If
                                            If strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='" & "TradeReceivables" & "' And ContextRefence = 'I" & Microsoft.VisualBasic.Left(strFY, 4) & "-" & strFPName & "'").Length > 0 Then
                                                blnContinue = True
                                            End If
                                    End Select
                                End If
                                ' For the indebtedness table these rules can only add facts; none
                                ' of them switches a fact off.
                                If strTableName = "DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany" Then
                                    Select Case strElementName
                                        ' Selected when additions over all year details are
                                        ' positive, in which case the reductions are not summed;
                                        ' otherwise reductions decide, e.g. additions 0 and
                                        ' reductions 200 still selects it.
                                        Case "ChangesInIndebtedness"
                                            Dim decSum As Double = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("AdditionInIndebtedness"))
                                            Next
                                            If decSum > 0 Then
                                                blnContinue = True
                                                GoTo Notagging
                                            End If
                                            decSum = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum = decSum + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("ReductionInIndebtedness"))
                                            Next
                                            If decSum > 0 Then
                                                blnContinue = True
                                            End If
                                        ' Opening and closing are added together across all year
                                        ' details, e.g. opening 0 and closing 1000 gives 1000, so
                                        ' the element is written for every year detail of the
                                        ' member, including a year whose own value is zero.
                                        Case "InterestDueButNotPaid"
                                            Dim decSum1 As Double = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("InterestDueButNotPaid-Opening"))
                                            Next
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("InterestDueButNotPaid-Closing"))
                                            Next
                                            If decSum1 > 0 Then
                                                blnContinue = True
                                            End If
                                        Case "PrincipalAmount"
                                            Dim decSum1 As Double = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("PrincipalAmount-Opening"))
                                            Next
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("PrincipalAmount-Closing"))
                                            Next
                                            If decSum1 > 0 Then
                                                blnContinue = True
                                            End If
                                        Case "InterestAccruedButNotDue"
                                            Dim decSum1 As Double = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("InterestAccruedButNotDue-Opening"))
                                            Next
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("InterestAccruedButNotDue-Closing"))
                                            Next
                                            If decSum1 > 0 Then
                                                blnContinue = True
                                            End If
                                        Case "Indebtedness"
                                            Dim decSum1 As Double = 0
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("Indebtedness-Opening"))
                                            Next
                                            For k = 0 To dtSum.Select("MemberName='" & strFPName & "'").Length - 1
                                                decSum1 = decSum1 + Val(dtSum.Select("MemberName='" & strFPName & "'")(k)("Indebtedness-Closing"))
                                            Next
                                            If decSum1 > 0 Then
                                                blnContinue = True
                                            End If
                                    End Select
' Jump target that ends the indebtedness rules once additions alone have selected
' ChangesInIndebtedness.
Notagging:
                                End If
                                ' Long-term receivables follow the pattern of the current
                                ' receivables rules with their own element names.
                                If strTableName = "NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12" Then
                                    Select Case strElementName
                                        Case "LongTermTradeReceivablesDueByDirectors", "LongTermTradeReceivablesDueByOtherOfficers", "LongTermTradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector", "LongTermTradeReceivablesDueByOthers", "LongTermTradeReceivablesDueByDirectorsOtherOfficersOrOthers"
                                            ' For the security member the director, officer and
                                            ' firm-or-company elements are written only when
                                            ' non-zero, and the "others" elements are always
                                            ' forced off.
                                            If strFPName = "ClassificationOfAssetsBasedOnSecurityMember" Then
                                                If Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))) <> 0 Then
                                                    blnContinue = True
                                                Else
                                                    blnContinue = False
                                                End If
                                                If strElementName = "LongTermTradeReceivablesDueByOthers" Or strElementName = "LongTermTradeReceivablesDueByDirectorsOtherOfficersOrOthers" Or strElementName = "LongTermTradeReceivablesDueByDirectorsOtherOfficersOrOthers" Then
                                                    blnContinue = False
                                                End If
                                            Else
                                                If strFPName = "DoubtfulMember" Or strFPName = "UnsecuredConsideredGoodMember" Or strFPName = "SecuredConsideredGoodMember" Then
                                                    If strElementName = "LongTermTradeReceivablesDueByDirectors" Or strElementName = "LongTermTradeReceivablesDueByOtherOfficers" Or strElementName = "LongTermTradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector" Then
                                                        blnContinue = True
                                                    End If
                                                End If
                                            End If
                                        ' These totals and allowances are written for every member
                                        ' of this table, zero or not.
                                        Case "AllowancesForBadAndDoubtfulDebts", "LongTermTradeReceivablesGross", "LongTermTradeReceivables"
                                            blnContinue = True
                                    End Select
                                End If
                                If strTableName = "NotesSubclassificationFY12-DetailsInventoriesFY12" And strElementName = "ModeOfValuation" Then
                                    blnContinue = True
                                End If
                                ' Forced on for any table that has this column.
                                If strElementName = "GoodsInTransit" Then
                                    blnContinue = True
                                End If
                                If strTableName = "NotesSubclassificationFY12-DetailsInventoriesFY12" Then
                                    ' The free-text nature of other inventories is suppressed for
                                    ' the standard inventory members and forced on for any other
                                    ' member, so only non-standard members carry the description.
                                    Select Case strFPName
                                        Case "RawMaterialsMember", "WorkInProgressMember", "FinishedGoodsMember", "StockInTradeMember", "StoresAndSparesMember", "LooseToolsMember", "TransferableDevelopmentRightsMember", "CompanyTotalInventoriesMember", "CertifiedEmissionRightsMember"
                                            If strElementName = "NatureOfOtherInventories" Then
                                                blnContinue = False
                                            End If
                                        Case Else
                                            If strElementName = "NatureOfOtherInventories" Then
                                                blnContinue = True
                                            End If
                                    End Select
                                End If
                                ' The segment descriptors and amounts are forced on for every
                                ' segment member so each segment is reported in full.
                                If strTableName = "Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12" Then
                                    If strElementName = "NatureOfSecondaryReportableSegment" _
                                    Or strElementName = "RevenueSecondaryReportableSegment" _
                                    Or strElementName = "SegmentResultSecondaryReportableSegment" _
                                    Or strElementName = "AssetsSecondaryReportableSegment" _
                                    Or strElementName = "LiabilitiesSecondaryReportableSegment" _
                                    Or strElementName = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReportableSegment" Then
                                        blnContinue = True
                                    End If
                                End If
                                If strTableName = "Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12" Then
                                    If strElementName = "NatureOfPrimaryReportableSegment" _
                                    Or strElementName = "RevenuePrimaryReportableSegment" _
                                    Or strElementName = "SegmentResultPrimaryReportableSegment" _
                                    Or strElementName = "AssetsPrimaryReportableSegment" _
                                    Or strElementName = "LiabilitiesPrimaryReportableSegment" _
                                    Or strElementName = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportableSegment" Then
                                        blnContinue = True
                                    End If
                                End If
                                If strTableName = "NotesOfDefinedBenefitPlansFY12" Then
                                    If strElementName = "LiabilityAssetOfDefinedBenefitPlans" Then
                                        blnContinue = True
                                    End If
                                End If
                                ' The total inventories member never gets the
                                ' nature-of-other-inventories text; this guard also overrides
                                ' every force-on below it.
                                If Not (strFPName = "CompanyTotalInventoriesMember" And strElementName = "NatureOfOtherInventories") Then
                                    If (strAxis1 = "EnterprisesPrimaryReportableSegmentsAxis" And strElementName = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReportableSegment") Then
                                        blnContinue = True
                                    End If
                                    ' For the first finished-goods category the sales and
                                    ' inventory amounts are written even when zero.
                                    If (strAxis1 = "CategoriesOfManufacturedAndTradedGoodsAxis" And strFPName = "FinishedGoodsCategory1Member") Then
                                        If strElementName = "AmountOfSales" Or strElementName = "AmountOfClosingInventory" Or strElementName = "AmountOfOpeningInventory" Then
                                            blnContinue = True
                                        End If
                                    End If
                                    'Goods Purchased - Start
                                    Select Case strTableName
                                        ' In these additional-information tables every
                                        ' non-abstract element with a taxonomy match is written,
                                        ' whatever its value.
                                        Case "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", "NotesAdditionalInformationDetailsOfWorkInProgressFY12", "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12"
                                            blnContinue = True
                                    End Select
                                    Select Case strTableName
                                        ' The auditor-opinion table overrides all earlier rules,
                                        ' mandatory ones included: a fact is written only when the
                                        ' trimmed cell is non-blank.
                                        Case "DetailsAuditorOpinionFY12"
                                            If IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence)).ToString.Trim() <> "" Then
                                                blnContinue = True
                                            Else
                                                blnContinue = False
                                            End If
                                    End Select
                                    If blnContinue = True Then
                                        strContextRef = ""
                                        Dim blnIsAxisMember As Boolean = False
                                        ' These members get a plain period context with no axis
                                        ' member, like CreateContextReferenceCYPY below; all other
                                        ' members get a context built from the axis and member.
                                        Select Case strFPName
                                            Case "RawMaterialsConsumedMember", "StockOptionsMember", "CompanyTotalContingentLiabilitiesMember", "CompanyTotalOtherProvisionsMember", "PrimaryReportableSegmentsMember", "ClassesOfAssetsMember", "AggregatedTimeBandsMember", "EnterprisesSecondaryReportableSegmentsMember", "EnterprisesPrimaryReportableSegmentsMember", "DefinedBenefitPlansMember", "AuditorsRemarkMember", "MaterialIndividualIntangibleAssetsMember", "CompanyTotalInventoriesMember", "ClassificationOfAssetsBasedOnSecurityMember", "GoodsPurchasedMember", "ShareholdersMember", "IndebtednessMember"
                                                blnIsAxisMember = True
                                        End Select
                                        ' For those members the Inventories element is skipped
                                        ' entirely.
                                        If Not (blnIsAxisMember = True And strElementName = "Inventories") Then
                                            ' A duration element uses "D" plus the last four
                                            ' characters of the year detail, e.g. a year detail
                                            ' ending in "2024" gives "D2024", or "D2024-" followed
                                            ' by the member name for a member context.
                                            If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                                                If blnIsAxisMember Then
                                                    CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                                    strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                                Else
                                                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberName, textWriter, strFPName, strAxisPrefix, strAxis1, strFPName, "", "", "", "", "", "", False, "")
                                                    strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberName
                                                End If
                                            ElseIf dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                                                ' Opening and brought-forward columns are instants
                                                ' at the end of the prior year, e.g. "2024" minus 1
                                                ' gives "I2023"; all other instant columns use the
                                                ' year itself, "I2024".
                                                If strContextReffence.EndsWith("-Opening") Or strContextReffence.EndsWith("-Brought Forward") Then
                                                    If blnIsAxisMember Then
                                                        CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                                        strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString
                                                    Else
                                                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberName, textWriter, strFPName, strAxisPrefix, strAxis1, strFPName, "", "", "", "", "", "", False, "")
                                                        strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberName
                                                    End If
                                                Else
                                                    If blnIsAxisMember Then
                                                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                                        strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                                    Else
                                                        CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberName, textWriter, strFPName, strAxisPrefix, strAxis1, strFPName, "", "", "", "", "", "", False, "")
                                                        strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberName
                                                    End If
                                                End If
                                            End If
                                            ' When the taxonomy gives neither period type, the
                                            ' context id stays empty. A fact is written only if no
                                            ' earlier fact has the same element and context id, so
                                            ' repeated columns, rows or calls never produce two
                                            ' facts for the same pair.
                                            If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length <= 0 Then
                                                ' The shared counter is bumped before use, so ids
                                                ' run TAG1, TAG2 and so on without gaps across
                                                ' calls.
                                                lnTAG = lnTAG + 1
                                                textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                                blnElementOpen = True
                                                lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                                ' Lets the form repaint the status label during long
                                                ' runs; this can also process other queued UI events
                                                ' mid-write.
                                                Application.DoEvents()
                                                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                ' Monetary and shares facts use the caller's
                                                ' precision, percentages 4, decimal and pure values
                                                ' 2 and per-share values INF; text, date and boolean
                                                ' facts get no decimals attribute.
                                                Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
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
                                                End Select

                                                ' With no resolved period the contextRef attribute
                                                ' is left out.
                                                If strContextRef <> "" Then
                                                    textWriter.WriteAttributeString("contextRef", strContextRef)
                                                End If
                                                Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype" 'monetaryItemType
                                                        textWriter.WriteAttributeString("unitRef", "INR")
                                                        ' Monetary amounts are passed through
                                                        ' ConvertToActualAmount with the company's rounding
                                                        ' level before writing; null cells count as zero.
                                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), 0, dt.Rows(i)(strContextReffence)))))
                                                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype" 'monetaryItemType
                                                        textWriter.WriteAttributeString("unitRef", "INR")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), 0, dt.Rows(i)(strContextReffence))))
                                                    Case "num:perShareItemType", "num:pershareitemtype" 'PureItemType
                                                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), 0, dt.Rows(i)(strContextReffence))))
                                                    Case "num:percentItemType", "num:percentitemtype" 'PureItemType
                                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                                        ' Percentages are stored as whole numbers and
                                                        ' written as fractions with six places, leading zero
                                                        ' and no grouping, e.g. 12.5 becomes "0.125000".
                                                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), 0, dt.Rows(i)(strContextReffence))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                    Case "xbrli:pureItemType", "xbrli:pureitemtype" 'PureItemType
                                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), 0, dt.Rows(i)(strContextReffence))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                        textWriter.WriteAttributeString("unitRef", "Shares")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), 0, dt.Rows(i)(strContextReffence))))
                                                    Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                        ' A blank date leaves the element empty; otherwise
                                                        ' the cell is parsed and written as yyyy-MM-dd.
                                                        If IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence)) <> "" Then
                                                            textWriter.WriteString(CDate(CStr(dt.Rows(i)(strContextReffence))).ToString("yyyy-MM-dd"))
                                                        End If
                                                    Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                        Dim strValue As String
                                                        ' Only TRUE, 1, YES or Y in any case give true;
                                                        ' blank and every other value give false.
                                                        Select Case UCase(CStr(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))).Trim)
                                                            Case "TRUE", "1", "YES", "Y"
                                                                strValue = "true"
                                                            Case Else
                                                                strValue = "false"
                                                        End Select
                                                        textWriter.WriteString(strValue)
                                                    Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                                        Dim wbDisclosure As WebBrowser = Nothing
                                                        ' A cell starting with "{\" is loaded into
                                                        ' rDisclosure as RTF, anything else as plain text,
                                                        ' so both go through the same HTML conversion.
                                                        If IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence)).ToString.StartsWith("{\") Then
                                                            rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))
                                                        Else
                                                            rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))
                                                        End If
                                                        If rDisclosure.Text.Trim <> "" Then
                                                            ' The HTML converter gets the RTF plus the border
                                                            ' and no-Word options; an empty result switches to
                                                            ' the browser route below.
                                                            Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                            If strHTML = "" Then
                                                                Dim rtfToHTML As New RTFtoHTML()
                                                                rtfToHTML.rtf = rDisclosure.Rtf
                                                                ' The RTF-to-HTML output goes to a temp file
                                                                ' numbered by lnDisclosure, so each disclosure
                                                                ' written this way in a run gets its own file name.
                                                                File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", rtfToHTML.html)
                                                                wbDisclosure = New WebBrowser
                                                                wbDisclosure.Visible = False
                                                                wbDisclosure.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                                ' Waits by pumping UI messages until the hidden
                                                                ' browser has loaded the page; its DocumentText is
                                                                ' then written as element text.
                                                                While wbDisclosure.ReadyState <> WebBrowserReadyState.Complete
                                                                    Application.DoEvents()
                                                                End While
                                                                textWriter.WriteString(wbDisclosure.DocumentText)
                                                                lnDisclosure = lnDisclosure + 1
                                                                wbDisclosure.Stop()
                                                                wbDisclosure.Dispose()
                                                            Else
                                                                ' CleanHtml tidies the converter output; if that
                                                                ' leaves nothing, the plain text of the disclosure
                                                                ' is written instead.
                                                                strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                                            End If
                                                        End If
                                                    Case Else
                                                        ' Any other type is written as trimmed text after
                                                        ' ReplaceSpecialCharacter.
                                                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(i)(strContextReffence)), "", dt.Rows(i)(strContextReffence))).Trim))
                                                End Select
                                                textWriter.WriteEndElement()
                                                blnElementOpen = False

                                                ' The log row records element, tag, context, table
                                                ' and company; the duplicate test above and the
                                                ' previous-year checks read it back.
                                                drElementTaging = dtElementTaging.NewRow
                                                drElementTaging("ElementName") = strElementName
                                                drElementTaging("TAGName") = "TAG" & lnTAG.ToString
                                                drElementTaging("ContextRefence") = strContextRef
                                                drElementTaging("TableName") = strTableName
                                                drElementTaging("CompanyID") = intCompanyID
                                                dtElementTaging.Rows.Add(drElementTaging)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next j
            End If
' Jump target for skipping a member row entirely; the loop then moves to the next row.
NextMember:
        Next i
EXIT_Renamed:
        Exit Sub
' Shows the raw error, closes any half-written fact so the XML stays nested, then names the
' element and table in a second message before leaving through EXIT_Renamed.
ERR_Renamed:
        MsgBox(Err.Description)
        If blnElementOpen = True Then
            textWriter.WriteEndElement()
        End If
        ' strElementName holds the last element reached, which may be the column being evaluated
        ' rather than one already written.
        MsgBox("There is some problem in writing the ElementName = " & strElementName & " Of Table " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume EXIT_Renamed
    End Sub
#End Region
End Class
