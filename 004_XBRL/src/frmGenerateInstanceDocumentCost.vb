' Gathers current-year and prior-year footnote text from either the cost or the compliance sheet
' tables for one company, year and report type. Each footnote is paired with a tag looked up in
' dtElementTaging and written as an XBRL footnote link through the caller's XmlTextWriter. Rows
' start from the FootNote table and are added to in memory as sheet rows find a tag; nothing is
' written back to the database. The footnoteLink element is written at the writer's current
' position, so the caller decides where it lands in the instance.
Imports System.Data.SqlClient
Imports System.Xml

Partial Public Class frmGenerateInstanceDocumentCost

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lookup table read by the footnote step through Select on its ElementName, ContextRefence and
    ''' TAGName columns. It must be assigned before a sheet row with footnote text is processed, or
    ''' the Select raises an error and the handler ends the method.
    ''' </summary>
    Public dtElementTaging As DataTable


    ''' <summary>
    ''' Only one family of sheets is read: blnCAR wins when both flags are set, and with neither set
    ''' only the rows already in the FootNote table are written. textWriter is passed ByRef but is
    ''' never replaced here; output simply goes through its current position.
    ''' </summary>
    Private Sub CollectAndWriteFootNotes(ByRef textWriter As XmlTextWriter, ByVal blnCAR As Boolean, ByVal blnCR As Boolean)

        ' Any run-time error in the method jumps to L1, which reports it and leaves through L0, so
        ' callers never receive an exception from here.
        On Error GoTo L1

        Dim oDsMaster As New DataSet
        Dim oDtMaster As New DataTable

        Dim oDs As New DataSet
        Dim oDt As New DataTable

        Dim oDsAddFY As New DataSet
        Dim oDtAddFY As New DataTable

        Dim dr As DataRow
        Dim strElementNameFromDT As String
        Dim strElementName As String
        Dim strAFY As String
        Dim strTagName As String
        '------------Get All Footnotes on 
        Dim i, j As Integer
        Dim ErrorString As String

        ' The shared connection is reused when usable; a closed or broken one is replaced by a new
        ' connection built from strRegConnectionString and opened before any query runs.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Seeds the master table with any footnotes already stored in FootNote. Its schema also
        ' supplies the ElementName, TagName and FootNote columns that the rows built below fill.
        StrSql = "Select * From FootNote"


        Dim daMaster As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        oDsMaster.Clear()
        oDtMaster.Clear()
        daMaster.Fill(oDsMaster, "FootNote")
        oDtMaster = oDsMaster.Tables("FootNote")


        ' Cost report sheets; each is queried with the same filter and handled by the same suffix
        ' rules as the compliance branch below.
        If blnCAR Then 'AnnualReport

            Dim sheetNames() As String = {"Cost - AccountingPolicy", "Cost - GeneralInfo", "Cost - FinancialPositionandRatioAnalysis", "Cost - ProductOrActivityGroup", "Cost - ProfitReconciliation", "Cost - ValueAdditionandDistributionofEarnings"}
            For i = 0 To Enumerable.Count(Of String)(sheetNames) - 1
                If sheetNames(i).ToString <> "" Then

                    ' Sheet names contain spaces and hyphens, so they are bracketed. Only rows
                    ' with text in at least one footnote column come back, ordered by ID so
                    ' footnotes keep their sheet order.
                    StrSql = "Select * From [" & sheetNames(i) & "]" & " Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And (FootNotesCY <> '' or FootNotesPY <> '' ) Order by ID"

                    Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
                    ' Falls back to an empty string when strFY is Nothing, so the parameter always
                    ' carries a value.
                    da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                    da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
                    ' Clearing before each Fill keeps rows of the previous sheet from remaining in
                    ' the shared Table.
                    oDs.Clear()
                    oDt.Clear()
                    da.Fill(oDs, "Table")
                    oDt = oDs.Tables("Table")

                    ' Each returned row is examined on its own and may add zero, one or two rows
                    ' to the master table, one for each footnote column whose year finds a tag.
                    For j = 0 To oDt.Rows.Count - 1
                        strTagName = ""
                        ' The subtracted lengths match the suffix text exactly: -Opening and
                        ' -Closing are 8 characters, -Brought Forward 16 and -Carried to Balance
                        ' Sheet 25, so Sales-Opening becomes Sales.
                        strElementNameFromDT = oDt.Rows(j).Item("ElementName").ToString.Trim()

                        If strElementNameFromDT.EndsWith("-Opening") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 8)
                        ElseIf strElementNameFromDT.EndsWith("-Closing") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 8)
                        ElseIf strElementNameFromDT.EndsWith("-Brought Forward") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 16)
                        ElseIf strElementNameFromDT.EndsWith("-Carried to Balance Sheet") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 25)
                        Else
                            strElementName = strElementNameFromDT
                        End If
                        ' Quotes are doubled because the name is placed between single quotes
                        ' inside DataTable.Select filter strings.
                        strElementName = strElementName.Replace("'", "''")


                        ' The year used depends on the suffix. For strFY = 2015-2016, Left gives
                        ' 2015 and Right gives 2016: an Opening row files its CY note under 2015
                        ' and its PY note under 2014, a Closing row files only its CY note under
                        ' 2016, and every other row, including Brought Forward and Carried to
                        ' Balance Sheet, files CY under 2016 and PY under 2015.
                        If strElementNameFromDT.EndsWith("-Opening") Then


                            ' IIf turns a DBNull footnote into an empty string, so missing text is
                            ' skipped just like blank text.
                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesCY")) = True, "", oDt.Rows(j).Item("FootNotesCY")) <> "" Then
                                ' The Like pattern matches any context reference ending in the
                                ' year, and only the first matching row's TAGName is used; with no
                                ' match the footnote is not added.
                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    ' The label joins stripped name, year and tag, for example
                                    ' Sales_2015_T1; the footnote label and both arc endpoints
                                    ' below are built from this same value.
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Left(strFY, 4) & "_" & strTagName
                                    ' The # prefix makes the locator href a fragment reference to
                                    ' the tag within the instance document.
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesCY")
                                    oDtMaster.Rows.Add(dr)
                                End If
                            End If

                            ' Opening PY notes look up the year before Left(strFY, 4); Val turns
                            ' the text into a number so 2015 becomes 2014.
                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesPY")) = True, "", oDt.Rows(j).Item("FootNotesPY")) <> "" Then

                                'To get Last Year
                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "'").Length > 0 Then

                                    ' The same filter is evaluated again to read the first match's
                                    ' TAGName.
                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesPY")
                                    oDtMaster.Rows.Add(dr)

                                End If
                            End If

                        ElseIf strElementNameFromDT.EndsWith("-Closing") Then
                            ' Closing rows pass only their CY note, under the later year
                            ' Right(strFY, 4); any PY text on a Closing row is not emitted.
                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesCY")) = True, "", oDt.Rows(j).Item("FootNotesCY")) <> "" Then


                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Right(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesCY")
                                    oDtMaster.Rows.Add(dr)
                                End If
                            End If

                        Else

                            ' Rows without an Opening or Closing suffix file their CY note under
                            ' the later year of strFY.
                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesCY")) = True, "", oDt.Rows(j).Item("FootNotesCY")) <> "" Then


                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Right(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesCY")
                                    oDtMaster.Rows.Add(dr)
                                End If
                            End If


                            ' The PY note of these rows is filed under Left(strFY, 4), the earlier
                            ' year of the pair, not the year before it.
                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesPY")) = True, "", oDt.Rows(j).Item("FootNotesPY")) <> "" Then

                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Left(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesPY")
                                    oDtMaster.Rows.Add(dr)

                                End If
                            End If

                        End If


                    Next

                End If
            Next

        ElseIf blnCR Then 'Compliance

            ' Compliance sheets repeat the cost branch step for step, so a change to the suffix or
            ' year rules has to be made in both loops to keep them alike.
            Dim sheetNames() As String = {"Compliance - ComplianceReportFormB", "Compliance - QuantitativeInformation", "Compliance - ReconciliationStatement"}
            For i = 0 To Enumerable.Count(Of String)(sheetNames) - 1
                If sheetNames(i).ToString <> "" Then

                    StrSql = "Select * From [" & sheetNames(i) & "]" & " Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And (FootNotesCY <> '' or FootNotesPY <> '' ) Order by ID"

                    Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
                    da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                    da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
                    oDs.Clear()
                    oDt.Clear()
                    da.Fill(oDs, "Table")
                    oDt = oDs.Tables("Table")

                    ' Same per-row handling as the cost branch: suffix stripping, quote doubling,
                    ' then year selection by suffix.
                    For j = 0 To oDt.Rows.Count - 1
                        strTagName = ""
                        strElementNameFromDT = oDt.Rows(j).Item("ElementName").ToString.Trim()

                        If strElementNameFromDT.EndsWith("-Opening") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 8)
                        ElseIf strElementNameFromDT.EndsWith("-Closing") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 8)
                        ElseIf strElementNameFromDT.EndsWith("-Brought Forward") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 16)
                        ElseIf strElementNameFromDT.EndsWith("-Carried to Balance Sheet") Then
                            strElementName = strElementNameFromDT.Substring(0, strElementNameFromDT.Length - 25)
                        Else
                            strElementName = strElementNameFromDT
                        End If
                        strElementName = strElementName.Replace("'", "''")


                        ' Opening rows here use Left(strFY, 4) for CY and one year earlier for PY,
                        ' as in the cost branch.
                        If strElementNameFromDT.EndsWith("-Opening") Then


                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesCY")) = True, "", oDt.Rows(j).Item("FootNotesCY")) <> "" Then
                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Left(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesCY")
                                    oDtMaster.Rows.Add(dr)
                                End If
                            End If

                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesPY")) = True, "", oDt.Rows(j).Item("FootNotesPY")) <> "" Then

                                'To get Last Year
                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & (Val(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesPY")
                                    oDtMaster.Rows.Add(dr)

                                End If
                            End If

                        ElseIf strElementNameFromDT.EndsWith("-Closing") Then
                            ' As with cost sheets, a Closing row contributes only its CY note
                            ' under Right(strFY, 4).
                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesCY")) = True, "", oDt.Rows(j).Item("FootNotesCY")) <> "" Then


                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Right(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesCY")
                                    oDtMaster.Rows.Add(dr)
                                End If
                            End If

                        Else

                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesCY")) = True, "", oDt.Rows(j).Item("FootNotesCY")) <> "" Then


                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Right(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Right(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesCY")
                                    oDtMaster.Rows.Add(dr)
                                End If
                            End If


                            If IIf(IsDBNull(oDt.Rows(j).Item("FootNotesPY")) = True, "", oDt.Rows(j).Item("FootNotesPY")) <> "" Then

                                If dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0 Then

                                    strTagName = dtElementTaging.Select("ElementName = '" & strElementName & "' And ContextRefence Like '%" & Microsoft.VisualBasic.Left(strFY, 4) & "'")(0).Item("TAGName")

                                    dr = oDtMaster.NewRow
                                    dr("ElementName") = strElementName & "_" & Microsoft.VisualBasic.Left(strFY, 4) & "_" & strTagName
                                    dr("TagName") = "#" & strTagName
                                    dr("FootNote") = oDt.Rows(j).Item("FootNotesPY")
                                    oDtMaster.Rows.Add(dr)

                                End If
                            End If

                        End If


                    Next

                End If
            Next


        End If


        ' With no footnote rows at all, no footnoteLink element is written, so the instance gets
        ' no empty link.
        If oDtMaster.Rows.Count > 0 Then
            ' Each master row yields three siblings inside this link: a locator pointing at the
            ' tagged fact, the footnote resource holding the text, and an arc joining them.
            textWriter.WriteStartElement("link:footnoteLink")
            textWriter.WriteAttributeString("xlink:type", "extended")
            textWriter.WriteAttributeString("xlink:role", "http://www.xbrl.org/2003/role/link")

            ' Rows are emitted in table order: FootNote rows first, then sheet rows in sheet order
            ' and ID order.
            For i = 0 To oDtMaster.Rows.Count - 1
                textWriter.WriteStartElement("link:loc")
                textWriter.WriteAttributeString("xlink:type", "locator")
                textWriter.WriteAttributeString("xlink:href", oDtMaster.Rows(i).Item("TagName"))
                ' The locator label reuses the composite ElementName so the arc below can name it
                ' as its source.
                textWriter.WriteAttributeString("xlink:label", oDtMaster.Rows(i).Item("ElementName"))
                textWriter.WriteEndElement() 'link:loc

                textWriter.WriteStartElement("link:footnote")
                textWriter.WriteAttributeString("xlink:type", "resource")
                ' The footnote_ prefix keeps each resource label distinct from the locator label
                ' of the same row.
                textWriter.WriteAttributeString("xlink:label", "footnote_" & oDtMaster.Rows(i).Item("ElementName"))
                textWriter.WriteAttributeString("xlink:role", "http://www.xbrl.org/2003/role/footnote")
                textWriter.WriteAttributeString("xml:lang", "en")
                ' WriteString escapes the footnote text as XML character data, so markup
                ' characters in a note do not break the document.
                textWriter.WriteString(oDtMaster.Rows(i).Item("FootNote"))
                textWriter.WriteEndElement() 'link:footnote

                textWriter.WriteStartElement("link:footnoteArc")
                textWriter.WriteAttributeString("xlink:type", "arc")
                textWriter.WriteAttributeString("xlink:arcrole", "http://www.xbrl.org/2003/arcrole/fact-footnote")
                ' The arc runs from the locator label to the footnote label, tying each fact to
                ' its own note.
                textWriter.WriteAttributeString("xlink:from", oDtMaster.Rows(i).Item("ElementName"))
                textWriter.WriteAttributeString("xlink:to", "footnote_" & oDtMaster.Rows(i).Item("ElementName"))
                textWriter.WriteAttributeString("order", "1.0")
                textWriter.WriteEndElement() 'link:footnoteArc
            Next

            textWriter.WriteEndElement() 'link:footnoteLink
        End If

' Normal exit and the landing point after an error has been handled.
L0:
        Exit Sub
' Shows the error text in a critical message box and logs it; Resume L0 then clears the error
' state and leaves the method.
L1:
        ErrorString = Err.Description
        MsgBox(ErrorString, MsgBoxStyle.Critical)
        LogError(Err.Description, "")
        Resume L0

    End Sub


End Class
