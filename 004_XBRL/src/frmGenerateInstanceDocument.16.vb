' Writes the loans-and-advances schedule of the current company as XBRL facts through the shared
' XmlTextWriter. The method loads rows for the company, financial year, year detail and report
' type, either as a grouped sum over several member rows or straight from the named table. Each
' column that names a taxonomy element and passes the value checks becomes one fact with an id
' attribute, decimals, a unit and a contextRef. The context comes from CreateContextReferenceNew,
' using the row's time-period, nature and security members. Each fact also advances the caller's
' lnTAG counter and adds a row to dtElementTaging, so the caller must keep that counter and table
' for the whole document.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Text.RegularExpressions
Imports RtfPipe.Tokens
Imports Newtonsoft.Json
Imports RestSharp
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Partial Public Class frmGenerateInstanceDocument

    ''' <summary>
    ''' lnTAG is passed ByRef and goes up by one for each fact written, so a caller passing one
    ''' counter through several schedule writers gets document-wide "TAG&lt;n&gt;" ids. strDecimals
    ''' becomes the decimals attribute of monetary and shares facts. The last four characters of
    ''' strYearDetail are the context year. strConitionElement names a column that must be non-blank
    ''' for a row to be written. strMemberToWrite, when it names one of four group members, swaps
    ''' the table read for a grouped sum query.
    ''' </summary>
    Private Sub WriteScheduleDetailsLoansAndAdvances(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "", Optional ByVal strMemberToWrite As String = "")
        'strCondition Element is added for CARO Clause elements(like Remarks) as only those clauses are created for which remarks are provided
        On Error GoTo err_Handler
        Dim dsData As New DataSet
        Dim dtData As New DataTable
        ' Set between WriteStartElement and WriteEndElement so the error handler knows whether an
        ' element is still open on the writer.
        Dim blnElementOpen As Boolean = False
        Dim dr As DataRow
        Dim strPrefix As String
        Dim strElementName As String
        Dim strElementNameVal As String = ""
        Dim strContextRefence As String = ""
        Dim strCurrentYear As String
        Dim strPreviousYear As String
        Dim lnCYElementIndex As Integer
        Dim lnPYElementIndex As Integer
        Dim tempYear As Double
        Dim QuartersNo As Integer
        Dim Part1 As String
        Dim Part2 As String
        Dim Part3 As String
        Dim strDueWithin12Months As String
        Dim strDueBeyond12Months As String


        Dim lnCol As Integer
        Dim lnRow As Integer
        Dim strColumnName As String
        Dim strMemberName As String

        Dim StartElement As Integer
        Dim EndElement As Integer

        Dim clsDAAdapter As SqlClient.SqlDataAdapter

        Dim strTimeAxis, strLoansAxis As String
        Dim strTimeAxis2, strLoansAxis2 As String
        Dim strTimeMember, strClassificationOfLoansAndAdvancesAxisMember As String
        Dim strTimeMember2, strClassificationOfLoansAndAdvancesAxisMember2 As String
        Dim strClassificationBasedOnNatureofLoansAndAdvancesAxisMember As String
        Dim strClassificationBasedOnNatureofLoansAndAdvancesAxis As String
        Dim strClassificationBasedOnTimePeriodAxis As String
        Dim strClassificationBasedOnTimePeriodMember As String
        Dim strSecurityTypeAxis As String


        ' Cleared here and then set to each element name as it is written, so the label shows
        ' progress through the table.
        lblStatus2.Text = ""

        ' A closed or broken connection is replaced with a new one rather than reopened, so later
        ' code must use cnDraleTix and not an earlier copy of it.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' Later statements use cnDraleTix itself, so replacing the object here also changes
            ' the connection the rest of the form sees.
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Each of the four named group members builds a query that sums the detail rows of a fixed
        ' MemberName list into one row for each pair of time-period member and security member.
        ' The group's own name is returned as MemberName. For example, AdvanceIncomeTaxPaidMember
        ' 100 and TaxDeductedAtSourceMember 50 under the same two members come back as one
        ' AdvanceTaxMember row with LoansAndAdvances 150.
        If strMemberToWrite = "AdvanceTaxMember" Then
            StrSql = "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'AdvanceTaxMember' as  MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
                       "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType=" & intNatureOfReport.ToString & " And MemberName IN('AdvanceIncomeTaxPaidMember','AdvanceSalesTaxVATPaidMember','TaxDeductedAtSourceMember','AdvanceFringeBenefitTaxPaidMember','OtherAdvanceTaxesMember') " & _
                       " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"
        ElseIf strMemberToWrite = "LoansAndAdvancesToRelatedPartiesMember" Then
            ' Same grouped sum, limited to the four related-party member names and labelled
            ' LoansAndAdvancesToRelatedPartiesMember.
            StrSql = "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'LoansAndAdvancesToRelatedPartiesMember' as  MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
                       "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType=" & intNatureOfReport.ToString & " And MemberName IN('LoansAdvancesGivenSubsidiariesMember','LoansAdvancesGivenAssociatesMember','LoansAdvancesGivenDirectorsMember','LoansAdvancesGivenOtherRelatedPartiesMember') " & _
                       " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"
        ElseIf strMemberToWrite = "OtherLoansAndAdvancesMember" Then
            ' The member list here also holds the five advance-tax members used by the
            ' AdvanceTaxMember query, so those amounts count toward both group totals.
            StrSql = "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
                   " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'OtherLoansAndAdvancesMember' as  MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
                       "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType=" & intNatureOfReport.ToString & " And MemberName IN('PrepaidExpensesMember','AdvanceIncomeTaxPaidMember','AdvanceSalesTaxVATPaidMember','TaxDeductedAtSourceMember','AdvanceFringeBenefitTaxPaidMember','OtherAdvanceTaxesMember','MATCreditEntitlementMember','CenvatReceivableMember','VATReceivableMember','ServiceTaxReceivableMember','OtherTaxesReceivableMember','ExportIncentivesReceivablesMember','InterestIncomeAccruedButNotDueMember','IntercorporateDepositsMember','DepositsWithStatutoryAuthoritiesMember','OtherDepositAssetsMember','NotesReceivableMember','ClaimsRecoverableMember','ShareApplicationMoneyGivenMember','OtherLoansAndAdvancesOthersMember') " & _
                       " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"
        ElseIf strMemberToWrite = "LoansAndAdvancesMember" Then
            ' This total has no MemberName filter, so it sums every member row of the year. It
            ' keeps only rows where both classification members are non-blank, and names the
            ' result LoansAndAdvancesMember.
            StrSql = "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
                    " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
                    " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
                    " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'LoansAndAdvancesMember' as  MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
                        "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And Isnull(ClassificationBasedOnTimePeriodMember,'') <>'' And Isnull(ClassificationOfAssetsBasedOnSecurityMember,'') <>'' " & _
                        " And ReportType=" & intNatureOfReport.ToString & " And YearDetail=@YearDetail Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"

        Else

            ' With no group member, the rows are read as stored, ordered by ID. The table name is
            ' joined into the query text, so strTableName must name an existing table that has the
            ' CompanyID, FY, ReportType, YearDetail, ID and MemberName columns used here and
            ' below.
            StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY" & _
                        " And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail Order by ID"
        End If

        ' Company and report type are joined into the text, while FY and year detail go in as
        ' parameters. A Nothing value is sent as an empty string through If(x, "").
        clsDAAdapter = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        clsDAAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        clsDAAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' The result is stored and read back under the literal name "strTableName", not the value
        ' of the variable, so both lines must use the same literal.
        clsDAAdapter.Fill(dsData, "strTableName")
        dtData = dsData.Tables("strTableName")


        ' Axis names passed to CreateContextReferenceNew. The loans axis is only used for rows
        ' other than LoansAndAdvancesMember.
        strTimeAxis = "ClassificationBasedOnTimePeriodAxis"
        strLoansAxis = "ClassificationOfLoansAndAdvancesAxis"
        strSecurityTypeAxis = "ClassificationOfAssetsBasedOnSecurityAxis"

        ' The prefix of the time-period axis is used for every axis in the contexts built below.
        ' Select(...)(0) throws if the taxonomy lacks that element, and control then goes to
        ' err_Handler.
        Dim strAxisPrefix As String = dtTaxonomy.Select("ElementName='ClassificationBasedOnTimePeriodAxis'")(0).Item("Prefix")
        If strAxisPrefix = "" Then
            MsgBox(strTableName)
        End If

        ' Reset for each row and passed to CreateContextReferenceNew. Its value after that call is
        ' the suffix of the context id written on the fact.
        Dim strMemberCheck As String = ""
        For lnRow = 0 To dtData.Rows.Count - 1
            strMemberCheck = ""

            ' Only rows whose MemberName ends in "Member" are written. With the table query, a row
            ' with any other MemberName produces no facts at all.
            If dtData.Rows(lnRow).Item("MemberName").EndsWith("Member") Then
                'For condition element of Base Clause.
                ' if "" then execute mandatory elements for all the rows that are not members.(like reporting date, note no. etc.)
                'if "xyz" then execute values only for row in which condition elment has value. [like for company registered in which state]

                strMemberName = CType(dtData.Rows(lnRow).Item("MemberName"), String).Replace("*", "").Trim()
                ' DBNull members become "", so a missing time-period member is passed on as an
                ' empty string rather than failing the row.
                strTimeMember = IIf(IsDBNull(dtData.Rows(lnRow).Item("ClassificationBasedOnTimePeriodMember")) = True, "", dtData.Rows(lnRow).Item("ClassificationBasedOnTimePeriodMember"))

                ' MemberName is the member on the loans axis. For the grouped queries it is the
                ' group name, such as AdvanceTaxMember, not a detail member.
                strClassificationBasedOnNatureofLoansAndAdvancesAxisMember = IIf(IsDBNull(dtData.Rows(lnRow).Item("MemberName")) = True, "", dtData.Rows(lnRow).Item("MemberName"))
                ' The security classification member feeds both the first member argument and the
                ' security axis of each context call below.
                strClassificationOfLoansAndAdvancesAxisMember = IIf(IsDBNull(dtData.Rows(lnRow).Item("ClassificationOfAssetsBasedOnSecurityMember")) = True, "", dtData.Rows(lnRow).Item("ClassificationOfAssetsBasedOnSecurityMember"))


                ' With no condition column every row qualifies. Otherwise a row is written only
                ' when its value in that column is non-null and non-empty, so clauses without
                ' remarks produce no facts.
                If strConitionElement = "" OrElse Not IIf(IsDBNull(dtData.Rows(lnRow).Item(strConitionElement)) = True, "", dtData.Rows(lnRow).Item(strConitionElement)).ToString = "" Then
                    ' Every column, including keys such as CompanyID and FY, is tried as an
                    ' element name. Only columns whose cleaned name matches a taxonomy ElementName
                    ' go any further.
                    For lnCol = 0 To dtData.Columns.Count - 1
                        Dim blnBlockCheck As Boolean = False
                        strElementNameVal = ""
                        strColumnName = dtData.Columns(lnCol).ColumnName
                        strColumnName = strColumnName.Replace("*", "").Trim()


                        ' Period suffixes are cut by their exact lengths (8, 8, 16 and 25
                        ' characters), so several columns can map to one element. For example
                        ' "LoansAndAdvances-Opening" is 24 characters; cutting 8 leaves
                        ' "LoansAndAdvances". The original column name is kept in strColumnName
                        ' for reading the value and choosing the period.
                        If strColumnName.EndsWith("-Opening") Then
                            strElementNameVal = strColumnName.Substring(0, strColumnName.Length - 8)
                        ElseIf strColumnName.EndsWith("-Closing") Then
                            strElementNameVal = strColumnName.Substring(0, strColumnName.Length - 8)
                        ElseIf strColumnName.EndsWith("-Brought Forward") Then
                            strElementNameVal = strColumnName.Substring(0, strColumnName.Length - 16)
                        ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                            strElementNameVal = strColumnName.Substring(0, strColumnName.Length - 25)
                        Else
                            strElementNameVal = strColumnName
                        End If

                        ' When the year detail equals the filing year and the first-year-of-filing
                        ' box is ticked, opening-balance columns are skipped, so no prior-year
                        ' instant facts are produced for them.
                        If strColumnName.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True Then

                        Else
                            ' Only elements found in the taxonomy are considered. The prefix of
                            ' the first matching row becomes the namespace prefix of the written
                            ' element.
                            If dtTaxonomy.Select("ElementName ='" & strElementNameVal & "'").Length <> 0 Then
                                'Check for Element existing in Taxonomy
                                strPrefix = dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("Prefix")
                                If strPrefix = "" Then
                                    MsgBox(strElementNameVal)
                                End If
                                ' Abstract elements carry no values and are never written as
                                ' facts.
                                If dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("Abstract").ToString.ToLower <> "true" Then


                                    ' An element listed in dtMandatory is marked for writing
                                    ' before its value is looked at. It is then written whenever
                                    ' its cell is non-empty, even when the number is zero.
                                    If dtMandatory.Select("ElementName='" & strElementNameVal & "'").Length > 0 Then
                                        'Check For Element is Mandatory
                                        blnBlockCheck = True
                                    End If
                                    ' Non-mandatory numeric types are written only when Val of the
                                    ' cell is non-zero, so a stored 0 or non-numeric text is left
                                    ' out. Any other non-empty type is always written.
                                    If blnBlockCheck = False Then
                                        If IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName)).ToString <> "" Then

                                            Select Case dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                    If Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName))) <> 0 Then
                                                        blnBlockCheck = True
                                                    End If
                                                Case Else
                                                    blnBlockCheck = True
                                            End Select

                                        End If
                                    End If
                                    ' These six loan elements are forced on, so a non-empty zero
                                    ' amount is still reported for them.
                                    If strElementNameVal = "LoansAndAdvances" Or strElementNameVal = "LoansAndAdvancesGross" Or strElementNameVal = "AllowanceForBadAndDoubtfulLoansAndAdvances" Or strElementNameVal = "LoansAndAdvancesDueByDirectors" Or strElementNameVal = "LoansAndAdvancesDueByOtherOfficers" Or strElementNameVal = "LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector" Then
                                        blnBlockCheck = True
                                    End If
                                    ' This is the final gate for every element. A null or empty
                                    ' cell is never written, whatever blnBlockCheck says.
                                    If IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName)).ToString <> "" Then

                                        If blnBlockCheck = True Then
                                            ' The counter goes up before the id is formed, so if
                                            ' lnTAG arrives as 10 this fact gets id "TAG11".
                                            lnTAG = lnTAG + 1
                                            strContextRefence = ""

                                            ' Duration elements use a "D" context for the year
                                            ' given by the last four characters of strYearDetail.
                                            ' Rows of the LoansAndAdvancesMember total leave out
                                            ' the loans axis and carry only the time-period and
                                            ' security dimensions, while other rows carry all
                                            ' three.
                                            If dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("PeriodType") = "duration" Then
                                                If strClassificationBasedOnNatureofLoansAndAdvancesAxisMember = "LoansAndAdvancesMember" Then
                                                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberCheck, textWriter, strClassificationOfLoansAndAdvancesAxisMember, strAxisPrefix, strTimeAxis, strTimeMember, strSecurityTypeAxis, strClassificationOfLoansAndAdvancesAxisMember, "", "", "", "", False, "")
                                                    strContextRefence = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberCheck
                                                Else
                                                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberCheck, textWriter, strClassificationOfLoansAndAdvancesAxisMember, strAxisPrefix, strTimeAxis, strTimeMember, strLoansAxis, strClassificationBasedOnNatureofLoansAndAdvancesAxisMember, strSecurityTypeAxis, strClassificationOfLoansAndAdvancesAxisMember, "", "", False, "")
                                                    strContextRefence = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberCheck
                                                End If

                                            ElseIf dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("PeriodType") = "instant" Then
                                                ' Opening and brought-forward instants belong to the
                                                ' previous year end. If the last four characters are
                                                ' "2016", the context year is 2015 and the context
                                                ' id starts "I2015-".
                                                If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                                                    If strClassificationBasedOnNatureofLoansAndAdvancesAxisMember = "LoansAndAdvancesMember" Then
                                                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberCheck, textWriter, strClassificationOfLoansAndAdvancesAxisMember, strAxisPrefix, strTimeAxis, strTimeMember, strSecurityTypeAxis, strClassificationOfLoansAndAdvancesAxisMember, "", "", "", "", False, "")
                                                        strContextRefence = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberCheck
                                                    Else
                                                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberCheck, textWriter, strClassificationOfLoansAndAdvancesAxisMember, strAxisPrefix, strTimeAxis, strTimeMember, strLoansAxis, strClassificationBasedOnNatureofLoansAndAdvancesAxisMember, strSecurityTypeAxis, strClassificationOfLoansAndAdvancesAxisMember, "", "", False, "")
                                                        strContextRefence = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberCheck
                                                    End If
                                                Else
                                                    ' Other instant columns, such as closing and
                                                    ' carried-to-balance-sheet, use the year itself. An
                                                    ' element whose PeriodType is neither duration nor
                                                    ' instant gets no context and no contextRef.
                                                    If strClassificationBasedOnNatureofLoansAndAdvancesAxisMember = "LoansAndAdvancesMember" Then
                                                        CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberCheck, textWriter, strClassificationOfLoansAndAdvancesAxisMember, strAxisPrefix, strTimeAxis, strTimeMember, strSecurityTypeAxis, strClassificationOfLoansAndAdvancesAxisMember, "", "", "", "", False, "")
                                                        strContextRefence = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberCheck
                                                    Else
                                                        CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberCheck, textWriter, strClassificationOfLoansAndAdvancesAxisMember, strAxisPrefix, strTimeAxis, strTimeMember, strLoansAxis, strClassificationBasedOnNatureofLoansAndAdvancesAxisMember, strSecurityTypeAxis, strClassificationOfLoansAndAdvancesAxisMember, "", "", False, "")
                                                        strContextRefence = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberCheck
                                                    End If
                                                End If
                                            End If

                                            ' The element is opened only after its context call,
                                            ' and the open flag is set at once so the error
                                            ' handler can close it.
                                            textWriter.WriteStartElement(strPrefix & ":" & strElementNameVal)
                                            blnElementOpen = True

                                            lblStatus2.Text = "Writing Taxonomy Element : " & strElementNameVal
                                            ' DoEvents lets the status label repaint and keeps the
                                            ' form responsive during long schedules, but other
                                            ' form events can also run at this point.
                                            Application.DoEvents()
                                            textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString())
                                            ' The decimals attribute depends on the data type.
                                            ' Monetary and shares use the caller's strDecimals,
                                            ' percent uses 4, decimal and pure use 2, and
                                            ' per-share uses INF. Dates, booleans, text and other
                                            ' non-numeric types get no decimals attribute.
                                            Select Case dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("DataType")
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
                                            If strContextRefence <> "" Then
                                                textWriter.WriteAttributeString("contextRef", strContextRefence)
                                            End If

                                            ' Each numeric type writes its unitRef before its
                                            ' value. Monetary amounts go through
                                            ' ConvertToActualAmount with the company's rounding
                                            ' level, while decimal, per-share and shares values
                                            ' are written as Val of the cell.
                                            Select Case dtTaxonomy.Select("ElementName='" & strElementNameVal & "'")(0).Item("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName)))))
                                                Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName))))
                                                Case "num:perShareItemType", "num:pershareitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName))))
                                                Case "num:percentItemType", "num:percentitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    ' Percent and pure values are stored as whole
                                                    ' percentages and written as fractions to six
                                                    ' places, with a leading zero and no grouping. For
                                                    ' example 12.5 becomes 0.125000.
                                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "Shares")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, 0, dtData.Rows(lnRow).Item(strColumnName))))
                                                Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                    ' The stored date is parsed with CDate under the
                                                    ' current culture and written as yyyy-MM-dd. A cell
                                                    ' that CDate cannot parse raises an error and ends
                                                    ' the table.
                                                    If IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName)) <> "" Then
                                                        textWriter.WriteString(CDate(CType(dtData.Rows(lnRow).Item(strColumnName), String)).ToString("yyyy-MM-dd"))
                                                    End If

                                                Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                    Dim strBooleanVal As String
                                                    ' After trimming and upper-casing, TRUE, 1, YES and
                                                    ' Y become "true". Every other value, including
                                                    ' blank, becomes "false".
                                                    Dim strMakeBool As String = UCase(CStr(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName))).Trim)
                                                    If strMakeBool = "TRUE" OrElse strMakeBool = "1" OrElse strMakeBool = "YES" OrElse strMakeBool = "Y" Then
                                                        strBooleanVal = "true"
                                                    Else
                                                        strBooleanVal = "false"
                                                    End If
                                                    textWriter.WriteString(strBooleanVal)

                                                Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"

                                                    Dim myBrowser As WebBrowser = Nothing
                                                    ' A value starting with "{\" is loaded into
                                                    ' rDisclosure as RTF, and any other value as plain
                                                    ' text. Either way rDisclosure.Rtf then holds RTF
                                                    ' for the conversion below.
                                                    If IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName)).ToString.StartsWith("{\") Then
                                                        rDisclosure.Rtf = IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName))
                                                    Else
                                                        rDisclosure.Text = IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName))
                                                    End If

                                                    ' A disclosure whose text is blank leaves the
                                                    ' element written but empty.
                                                    If rDisclosure.Text.Trim <> "" Then
                                                        ' ConvertToHTMLFile is tried first. Only when it
                                                        ' returns blank is the RTFtoHTML path used, which
                                                        ' writes a temp .htm file and reads the rendered
                                                        ' page back through a hidden WebBrowser.
                                                        Dim strConvertedDisc As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                                                        strConvertedDisc = strConvertedDisc.Trim
                                                        If strConvertedDisc = "" Then
                                                            Dim objRTFtoHTML As New RTFtoHTML
                                                            objRTFtoHTML.rtf = rDisclosure.Rtf
                                                            ' lnDisclosure numbers the temp files and is raised
                                                            ' after each use, so each disclosure on this path
                                                            ' gets its own file under the Temp folder of the
                                                            ' startup path.
                                                            System.IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)

                                                            myBrowser = New WebBrowser
                                                            myBrowser.Visible = False



                                                            myBrowser.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                            ' Navigation completes through the message loop, so
                                                            ' DoEvents must be pumped here for ReadyState to
                                                            ' reach Complete before DocumentText is read.
                                                            While myBrowser.ReadyState <> WebBrowserReadyState.Complete
                                                                Application.DoEvents()
                                                            End While
                                                            textWriter.WriteString(myBrowser.DocumentText)

                                                            lnDisclosure = lnDisclosure + 1

                                                            ' The browser is stopped and disposed after each
                                                            ' disclosure, so each fallback gets a new hidden
                                                            ' control.
                                                            myBrowser.Stop()
                                                            myBrowser.Dispose()



                                                        Else
                                                            ' When CleanHtml returns null or empty, the plain
                                                            ' text of the disclosure is written instead of the
                                                            ' HTML.
                                                            strConvertedDisc = CleanHtml(strConvertedDisc, chkIncludeBorder.Checked)

                                                            textWriter.WriteString(IIf(String.IsNullOrEmpty(strConvertedDisc), rDisclosure.Text, strConvertedDisc).ToString)
                                                        End If
                                                    End If

                                                Case Else
                                                    ' Every other type, such as plain strings, is
                                                    ' written as trimmed text after
                                                    ' ReplaceSpecialCharacter.
                                                    textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtData.Rows(lnRow).Item(strColumnName)) = True, "", dtData.Rows(lnRow).Item(strColumnName))).Trim))
                                            End Select
                                            ' Closing the element and clearing the flag together
                                            ' keeps the error handler from closing it a second
                                            ' time.
                                            textWriter.WriteEndElement()
                                            blnElementOpen = False

                                            ' Each written fact adds a row linking its TAG id to
                                            ' the element, context, table and company. A tag and
                                            ' context recorded here match the id and contextRef
                                            ' attributes written above.
                                            dr = dtElementTaging.NewRow
                                            dr("ElementName") = strElementNameVal
                                            dr("TAGName") = "TAG" + lnTAG.ToString
                                            dr("ContextRefence") = strContextRefence
                                            dr("TableName") = strTableName
                                            dr("CompanyID") = intCompanyID
                                            dtElementTaging.Rows.Add(dr)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Next

                End If
            End If
        Next
' Normal exit, and the target of Resume after an error.
exit_Handler:
        Exit Sub
err_Handler:
        ' The raw description is shown first, then any open fact element is closed so the
        ' surrounding XML stays well nested before the table-level message.
        MsgBox(Err.Description)
        If blnElementOpen = True Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and leaves the method, so the caller goes on with its next
        ' schedule while lnTAG and dtElementTaging keep everything written before the failure.
        Resume exit_Handler
    End Sub

End Class
