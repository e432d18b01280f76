' Builds the XBRL footnote link for an instance document from footnote text stored against
' individual report lines. For each distinct schedule name in ElementNameWithSchedule2016, it
' picks a data table. From that table it reads the rows for the current company, financial year
' and report type that carry a current-year or prior-year footnote. Each row's element is then
' matched to a tagged fact in dtElementTaging by element name and by the year at the end of the
' context reference. Matches are gathered in a table shaped like the FootNote database table, then
' written through the caller's XmlTextWriter as a single link:footnoteLink. The method depends on
' form-wide state set elsewhere: cnDraleTix, intCompanyID, intNatureOfReport, strFY and a filled
' dtElementTaging.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports System.Net.Mail

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Security.Cryptography

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects footnotes and writes them at the writer's current position, so the caller decides
    ''' where in the document the footnoteLink lands. Nothing is written when no footnote rows exist
    ''' at the end of collection.
    ''' </summary>
    Private Sub CollectAndWriteFootNotes( _
        ByRef textWriter As XmlTextWriter _
        , ByVal blnBalanceSheet As Boolean _
        , ByVal blnPL As Boolean)

        ' Any runtime error jumps to Err_Display, which shows and logs it and leaves the method.
        ' Output already written to textWriter stays written.
        On Error GoTo Err_Display
        Dim dsCategory As New DataSet
        Dim dtShareCapital As New DataTable
        Dim dsBalanceSheet As New DataSet
        Dim dtBalanceSheet As New DataTable
        Dim dsFOOTNOTE As New DataSet
        Dim dtFOOTNOTE As New DataTable
        Dim strTable As String

        ' A connection that is Closed or Broken is replaced by a new one built from
        ' strRegConnectionString. In any other state the existing connection is used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From FootNote"

        Dim adpFootNote As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dsFOOTNOTE.Clear()
        dtFOOTNOTE.Clear()

        ' The FootNote table supplies the columns ElementName, TagName and FootNote that NewRow
        ' needs below. Any rows it already holds stay in dtFOOTNOTE and are written out along with
        ' the collected ones.
        adpFootNote.Fill(dsFOOTNOTE, "FootNote")
        dtFOOTNOTE = dsFOOTNOTE.Tables("FootNote")

        Dim drFootNote As DataRow

        Dim strElementName As String
        Dim strBaseElementName As String
        Dim strTagName As String

        ' Each distinct schedule name is visited once, whatever order the server returns them in.
        StrSql = "Select Distinct ScheduleName From [ElementNameWithSchedule2016]"

        Dim adpCategory As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        adpCategory.Fill(dsCategory, "Schedule")
        dtShareCapital = dsCategory.Tables("Schedule")

        Dim iCategory, iLoops As Integer

        For iCategory = 0 To dtShareCapital.Rows.Count - 1
            Dim objScheduleName As Object = dtShareCapital.Rows(iCategory).Item("ScheduleName")
            ' Reset on every pass, so a schedule name that matches no branch keeps an empty table
            ' name and is skipped.
            strTable = ""
            ' Each schedule is recognised either by its bracketed coded title or by its short
            ' name. The comparisons are made late-bound on the Object value read from the row.
            If objScheduleName = "[100100] Balance sheet" OrElse objScheduleName = "BalanceSheet" Then
                strTable = "BalanceSheetFY12"
            ElseIf objScheduleName = "[100200] Statement of profit and loss" OrElse objScheduleName = "StatementOfProfitAndLoss" Then
                strTable = "IncomeStatementMain"
            ElseIf objScheduleName = "[100300] Cash flow statement, direct" OrElse objScheduleName = "CashFlowStatementDirect" Then
                strTable = "CashFlowDirectMethod"
            ElseIf objScheduleName = "[100400] Cash flow statement, indirect" OrElse objScheduleName = "CashFlowStatementIndirect" Then
                strTable = "CashFlowIndirectMethod"
            ElseIf (objScheduleName = "[200100] Notes - Share capital" OrElse objScheduleName = "ShareCapital") Then
                strTable = "Share Capital"
            ElseIf (objScheduleName = "[200200] Notes - Reserves and surplus" OrElse objScheduleName = "ReservesAndSurplus") Then
                strTable = "ReservsAndSurplus"
            ElseIf (objScheduleName = "[200300] Notes - Borrowings" OrElse objScheduleName = "Borrowings") Then
                strTable = "NotesBorrowingFY12"
            ElseIf (objScheduleName = "[200400] Notes - Non-current investments" OrElse objScheduleName = "NoncurrentInvestments") Then
                strTable = "NotesNonCurrentInvestmentFY12"
            ElseIf (objScheduleName = "[200500] Notes - Current investments" OrElse objScheduleName = "CurrentInvestments") Then
                strTable = "NotesCurrentInvestmentFY12"
            ElseIf (objScheduleName = "[200600] Notes - Subclassification and notes on liabilities and assets" OrElse objScheduleName = "SubclassificationAndNotesOnLiabilitiesAndAssets") Then
                strTable = "NotesSubclassificationFY12"
            ElseIf (objScheduleName = "[200700] Notes - Additional disclosures on balance sheet" OrElse objScheduleName = "AdditionalDisclosuresOnBalanceSheet") Then
                strTable = "AdditionalDetailsBalanceSheet"
            ElseIf (objScheduleName = "[200800] Notes - Disclosure of accounting policies, changes in accounting policies and estimates" OrElse objScheduleName = "DisclosureOfAccountingPoliciesChangesInAccountingPoliciesAndEstimates") Then
                strTable = "NotesChangesInAccountingPolicies"
            ElseIf (objScheduleName = "[200900] Notes - Events occurring after balance sheet date" OrElse objScheduleName = "EventsOccurringAfterBalanceSheetDate") Then
                strTable = "NotesEventsOccuringAfterBalanceSheetDate"
            ElseIf (objScheduleName = "[201000] Notes - Tangible assets" OrElse objScheduleName = "TangibleAssets") Then
                strTable = "NotesTangibleAssetsFY12"
            ElseIf (objScheduleName = "[201100] Notes - Intangible assets" OrElse objScheduleName = "IntangibleAssets") Then
                strTable = "NotesIntangibleAssets"
            ElseIf (objScheduleName = "[201200] Notes - Employee benefits" OrElse objScheduleName = "EmployeeBenefits") Then
                strTable = "NotesEmployeeBenefits"
            ElseIf (objScheduleName = "[201300] Notes - Segments" OrElse objScheduleName = "Segments") Then
                strTable = "NotesSegmentReporting"
            ElseIf (objScheduleName = "[201400] Notes - Leases" OrElse objScheduleName = "Leases") Then
                strTable = "NotesLeases"
            ElseIf (objScheduleName = "[201500] Notes - Impairment" OrElse objScheduleName = "Impairment") Then
                strTable = "NotesImpairmentAssets"
            ElseIf (objScheduleName = "[201600] Notes - Related party" OrElse objScheduleName = "RelatedParty") Then
                strTable = "NotesRelatedParty"
            ElseIf (objScheduleName = "[201700] Notes - Government grants" OrElse objScheduleName = "GovernmentGrants") Then
                strTable = "NotesGovernmentGrantAndSubsidies"
            ElseIf (objScheduleName = "[201800] Notes - Borrowing cost" OrElse objScheduleName = "BorrowingCost") Then
                strTable = "NotesBorrowingCostFY12"
            ElseIf (objScheduleName = "[201900] Notes - Income taxes" OrElse objScheduleName = "IncomeTaxes") Then
                strTable = "NotesProvisionsAndContingencies"
            ElseIf (objScheduleName = "[202000] Notes - Discontinuing operations" OrElse objScheduleName = "DiscontinuingOperations") Then
                strTable = "NotesDiscontinuingOperations"
            ElseIf (objScheduleName = "[202100] Notes - Other provisions, contingent liabilities and contingent assets" OrElse objScheduleName = "OtherProvisionsContingentLiabilitiesAndContingentAssets") Then
                strTable = "NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12"
            ElseIf (objScheduleName = "[202200] Notes - Effects of changes in foreign exchange rates" OrElse objScheduleName = "EffectsOfChangesInForeignExchangeRates") Then
                strTable = "NotesForeignExchangeTransactions"
            ElseIf (objScheduleName = "[202300] Notes - Amalgamation" OrElse objScheduleName = "Amalgamation") Then
                strTable = "NotesAmalgamationFY12"
            ElseIf (objScheduleName = "[202400] Notes - Investments in associates" OrElse objScheduleName = "InvestmentsInAssociates") Then
                ' Several schedules map to an empty table name on purpose, so no footnotes are
                ' collected for them.
                strTable = ""
            ElseIf (objScheduleName = "[202500] Notes - Financial reporting of interests in joint ventures" OrElse objScheduleName = "FinancialReportingOfInterestsInJointVentures") Then
                strTable = ""
            ElseIf (objScheduleName = "[202600] Notes - Consolidated financial statements" OrElse objScheduleName = "ConsolidatedFinancialStatements") Then
                strTable = "NotesConsolidatedFinancialStatementsFY12"
            ElseIf (objScheduleName = "[202700] Notes - Cash flow statements" OrElse objScheduleName = "CashFlowStatements") Then
                strTable = "NotesCashFlowStatementAndBalance"
            ElseIf (objScheduleName = "[202800] Notes - Subsidiary information" OrElse objScheduleName = "SubsidiaryInformation") Then
                strTable = ""
            ElseIf (objScheduleName = "[300100] Notes - Revenue" OrElse objScheduleName = "Revenue") Then
                strTable = "NotesRevenueFY12"
            ElseIf (objScheduleName = "[300200] Notes - Construction contracts" OrElse objScheduleName = "ConstructionContracts") Then
                strTable = "NotesConstructionContractsFY12"
            ElseIf (objScheduleName = "[300300] Notes - Earnings per share" OrElse objScheduleName = "EarningsPerShare") Then
                strTable = "NotesEarningPerShare"
            ElseIf (objScheduleName = "[300400] Notes - Employee share-based payments" OrElse objScheduleName = "EmployeeSharebasedPayments") Then
                strTable = "NotesEmployeeSharebasedPaymentsFY12"
            ElseIf (objScheduleName = "[300500] Notes - Subclassification and notes on income and expenses" OrElse objScheduleName = "SubclassificationAndNotesOnIncomeAndExpenses") Then
                strTable = "NotesSubclassificationAndNotesOnIncomeAndExpensesFY12"
            ElseIf (objScheduleName = "[300600] Notes - Additional information statement of profit and loss" OrElse objScheduleName = "AdditionalInformationStatementOfProfitAndLoss") Then
                strTable = "AdditionalDetailsIncomeStatement"
            ElseIf (objScheduleName = "[300700] Notes - Director remuneration and other information" OrElse objScheduleName = "KeyManagerialPersonnelsAndDirectorsRemunerationAndOtherInformation") Then
                strTable = ""
            ElseIf (objScheduleName = "[300800] Notes - Disclosures pertaining to real estate enterprises" OrElse objScheduleName = "DisclosuresPertainingToRealEstateEnterprises") Then
                strTable = "NotesDisclosurespertainingtorealestateFY12"
            ElseIf (objScheduleName = "[300900] Notes - Financial instruments" OrElse objScheduleName = "FinancialInstruments") Then
                strTable = "NotesFinancialinstrumentsFY12"
            ElseIf (objScheduleName = "[400100] Disclosure of general information about company" OrElse objScheduleName = "") Then
                strTable = ""   'Ignore the element. Not required for Footnote collection
            ElseIf (objScheduleName = "[400200] Disclosures - Auditors report" OrElse objScheduleName = "AuditorsReport") Then
                strTable = "DisclosuresAuditorsReport"
            ElseIf (objScheduleName = "[400300] Disclosures - Signatories of balance sheet" OrElse objScheduleName = "SignatoriesOfBalanceSheet") Then
                strTable = ""   'Ignore the element. Not required for Footnote collection
            ElseIf (objScheduleName = "[400400] Disclosures - Directors report" OrElse objScheduleName = "DirectorsReport") Then
                strTable = "DisclosuresDirectorReport"
            ElseIf objScheduleName = "SecretarialAuditReport" Then
                strTable = "SecretarialAuditReport"
            ElseIf objScheduleName = "CorporateSocialResponsibility" Then
                strTable = "NotesCorporateSocialResponsibility"
            End If

            ' Schedules without a table jump straight to the next schedule.
            If strTable = "" Then
                GoTo Next_Category
            Else

                ' Company ID and report type are concatenated in as numbers, while the financial
                ' year is passed as the @FY parameter. Only rows with at least one non-empty
                ' footnote are returned, in ID order, so footnotes are added in the table's row
                ' order.
                StrSql = "Select * From [" & strTable & "] Where CompanyID =" _
                    & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And (FootNotesCY <> '' or FootNotesPY <> '' ) Order by ID"

                Dim adpShareCapital As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                ' A strFY of Nothing is sent as an empty string.
                adpShareCapital.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                ' Fill appends to the existing "Table" rather than replacing it, so the previous
                ' schedule's rows must be cleared first or they would be collected again.
                dsBalanceSheet.Clear()
                dtBalanceSheet.Clear()
                adpShareCapital.Fill(dsBalanceSheet, "Table")
                dtBalanceSheet = dsBalanceSheet.Tables("Table")

                For iLoops = 0 To dtBalanceSheet.Rows.Count - 1
                    strTagName = ""
                    ' Element names are trimmed so that the suffix checks below are not defeated
                    ' by trailing spaces.
                    strElementName = dtBalanceSheet.Rows(iLoops).Item("ElementName").ToString.Trim

                    ' Period suffixes are removed to get the name the taxonomy tags use. The
                    ' literal lengths match the suffixes: "-Opening" and "-Closing" are 8
                    ' characters, "-Brought Forward" is 16, and "-Carried to Balance Sheet" is 25.
                    ' For example, "Surplus-Brought Forward" becomes "Surplus".
                    If strElementName.EndsWith("-Opening") Then
                        strBaseElementName = strElementName.Substring(0, strElementName.Length - 8)
                    ElseIf strElementName.EndsWith("-Closing") Then
                        strBaseElementName = strElementName.Substring(0, strElementName.Length - 8)
                    ElseIf strElementName.EndsWith("-Brought Forward") Then
                        strBaseElementName = strElementName.Substring(0, strElementName.Length - 16)
                    ElseIf strElementName.EndsWith("-Carried to Balance Sheet") Then
                        strBaseElementName = strElementName.Substring(0, strElementName.Length - 25)
                    Else
                        strBaseElementName = strElementName
                    End If

                    ' The year attached to each footnote depends on the suffix. For strFY
                    ' "2016-2017", Left gives 2016 and Right gives 2017. An opening line puts its
                    ' current-year note on 2016 and its prior-year note on 2015. A closing line
                    ' uses 2017 and ignores any prior-year note. Every other line, including
                    ' brought-forward and carried names, puts current on 2017 and prior on 2016.
                    If strElementName.EndsWith("-Opening") Then
                        ' A database null is treated as an empty string, so only real footnote
                        ' text creates an entry.
                        If IIf(IsDBNull(dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")), "", dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")) <> "" Then
                            ' The Like pattern '%2016' matches any context reference ending with
                            ' the year. Only the first matching tag is used. A footnote whose
                            ' element has no tagged fact for that year is dropped silently.
                            If dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0 Then
                                strTagName = dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'")(0).Item("TAGName")
                                drFootNote = dtFOOTNOTE.NewRow
                                ' The label combines base name, year and tag, so the same element
                                ' in two years gets distinct labels. For example, base Revenue,
                                ' year 2016 and tag abc give Revenue_2016_abc, with href #abc
                                ' pointing at the fact's id.
                                drFootNote.Item("ElementName") = strBaseElementName & "_" & Microsoft.VisualBasic.Left(strFY, 4) & "_" & strTagName
                                drFootNote.Item("TagName") = "#" & strTagName
                                drFootNote.Item("FootNote") = dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")
                                dtFOOTNOTE.Rows.Add(drFootNote)
                            End If
                        End If

                        ' The prior year for an opening line is one before the start year:
                        ' Val("2016") - 1 gives 2015.
                        If IIf(IsDBNull(dtBalanceSheet.Rows(iLoops).Item("FootNotesPY")), "", dtBalanceSheet.Rows(iLoops).Item("FootNotesPY")) <> "" Then
                            If dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "'").Length > 0 Then
                                strTagName = dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "'")(0).Item("TAGName")
                                drFootNote = dtFOOTNOTE.NewRow
                                drFootNote.Item("ElementName") = strBaseElementName & "_" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "_" & strTagName
                                drFootNote.Item("TagName") = "#" & strTagName
                                drFootNote.Item("FootNote") = dtBalanceSheet.Rows(iLoops).Item("FootNotesPY")
                                dtFOOTNOTE.Rows.Add(drFootNote)
                            End If
                        End If
                    ElseIf strElementName.EndsWith("-Closing") Then
                        ' Closing lines carry only a current-year footnote, tied to the end year.
                        If IIf(IsDBNull(dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")), "", dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")) <> "" Then
                            If dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length > 0 Then
                                strTagName = dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'")(0).Item("TAGName")
                                drFootNote = dtFOOTNOTE.NewRow
                                drFootNote.Item("ElementName") = strBaseElementName & "_" & Microsoft.VisualBasic.Right(strFY, 4) & "_" & strTagName
                                drFootNote.Item("TagName") = "#" & strTagName
                                drFootNote.Item("FootNote") = dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")
                                dtFOOTNOTE.Rows.Add(drFootNote)
                            End If
                        End If

                    Else
                        ' Lines without an opening or closing suffix tie the current-year footnote
                        ' to the end year.
                        If IIf(IsDBNull(dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")), "", dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")) <> "" Then
                            If dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length > 0 Then
                                strTagName = dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'")(0).Item("TAGName")
                                drFootNote = dtFOOTNOTE.NewRow
                                drFootNote.Item("ElementName") = strBaseElementName & "_" & Microsoft.VisualBasic.Right(strFY, 4) & "_" & strTagName
                                drFootNote.Item("TagName") = "#" & strTagName
                                drFootNote.Item("FootNote") = dtBalanceSheet.Rows(iLoops).Item("FootNotesCY")
                                dtFOOTNOTE.Rows.Add(drFootNote)
                            End If
                        End If

                        ' The prior-year footnote for an ordinary line is tied to the start year,
                        ' which is the end of the previous period.
                        If IIf(IsDBNull(dtBalanceSheet.Rows(iLoops).Item("FootNotesPY")), "", dtBalanceSheet.Rows(iLoops).Item("FootNotesPY")) <> "" Then
                            If dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0 Then
                                strTagName = dtElementTaging.Select("ElementName = '" & strBaseElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'")(0).Item("TAGName")
                                drFootNote = dtFOOTNOTE.NewRow
                                drFootNote.Item("ElementName") = strBaseElementName & "_" & Microsoft.VisualBasic.Left(strFY, 4) & "_" & strTagName
                                drFootNote.Item("TagName") = "#" & strTagName
                                drFootNote.Item("FootNote") = dtBalanceSheet.Rows(iLoops).Item("FootNotesPY")
                                dtFOOTNOTE.Rows.Add(drFootNote)
                            End If
                        End If
                    End If


                Next
            End If

' Label reached for skipped schedules, so the loop continues with the next schedule name.
Next_Category:

        Next

        ' An empty collection writes no footnoteLink at all, rather than an empty element.
        If dtFOOTNOTE.Rows.Count <= 0 Then Exit Sub

        ' One extended link holds every footnote, in the standard XBRL default link role.
        textWriter.WriteStartElement("link:footnoteLink")
        textWriter.WriteAttributeString("xlink:type", "extended")
        textWriter.WriteAttributeString("xlink:role", "http://www.xbrl.org/2003/role/link")

        ' Each collected row produces a locator, a footnote resource and an arc joining them. The
        ' loop variable is reused from the schedule loop, which has already finished.
        For iCategory = 0 To dtFOOTNOTE.Rows.Count - 1
            ' The locator points at the fact through "#" plus its tag. Its label is the combined
            ' ElementName built during collection.
            textWriter.WriteStartElement("link:loc")
            textWriter.WriteAttributeString("xlink:type", "locator")
            textWriter.WriteAttributeString("xlink:href", dtFOOTNOTE.Rows(iCategory).Item("TagName"))
            textWriter.WriteAttributeString("xlink:label", dtFOOTNOTE.Rows(iCategory).Item("ElementName"))
            textWriter.WriteEndElement()

            ' The resource label is the locator label with a "footnote_" prefix, so the two stay
            ' distinct yet paired. The footnote text is written as English element content.
            textWriter.WriteStartElement("link:footnote")
            textWriter.WriteAttributeString("xlink:type", "resource")
            textWriter.WriteAttributeString("xlink:label", "footnote_" & dtFOOTNOTE.Rows(iCategory).Item("ElementName"))
            textWriter.WriteAttributeString("xlink:role", "http://www.xbrl.org/2003/role/footnote")
            textWriter.WriteAttributeString("xml:lang", "en")
            textWriter.WriteString(dtFOOTNOTE.Rows(iCategory).Item("FootNote"))
            textWriter.WriteEndElement()

            ' The fact-footnote arc runs from the locator label to the footnote label. It
            ' therefore works only while both labels above are built from the same ElementName.
            textWriter.WriteStartElement("link:footnoteArc")
            textWriter.WriteAttributeString("xlink:type", "arc")
            textWriter.WriteAttributeString("xlink:arcrole", "http://www.xbrl.org/2003/arcrole/fact-footnote")
            textWriter.WriteAttributeString("xlink:from", dtFOOTNOTE.Rows(iCategory).Item("ElementName"))
            textWriter.WriteAttributeString("xlink:to", "footnote_" & dtFOOTNOTE.Rows(iCategory).Item("ElementName"))
            textWriter.WriteAttributeString("order", "1.0")
            textWriter.WriteEndElement()
        Next
        ' Closes link:footnoteLink, leaving the writer at the level where the method started.
        textWriter.WriteEndElement()

Exit_Sub:
        Exit Sub
' The message shows the table name in use when the error happened. That name is empty if no table
' had been chosen yet.
Err_Display:
        MsgBox(strTable, MsgBoxStyle.Critical)
        LogError(Err.Description, "")
        Resume Exit_Sub
    End Sub

End Class
