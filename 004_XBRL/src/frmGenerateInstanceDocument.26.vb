' Writes XBRL facts for written-disclosure tables that carry up to two dimension axes. It loads
' one table's rows for the current company, financial year, year detail and report type, and maps
' each row's member names onto the two axes. It then turns every column that names a non-abstract
' taxonomy element into a fact element, but only when the column has a usable value or the element
' is mandatory. Each fact gets a running TAG id from lnTAG, a decimals attribute, a context
' created through CreateContextReferenceNew or CreateContextReferenceCYPY on the same writer, a
' unit and a formatted value. Each written fact is recorded in dtElementTaging.
Imports System.IO
Imports System.ComponentModel
Imports System.Xml
Imports Newtonsoft.Json
Imports RestSharp
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form
#Region "Functions used only for Written Disclosure. Can be removed at all other places"

    'Written Disclousre
    Private Sub WriteDisclosureWithTwoAxis(ByVal strTableName As String, ByRef textWriter As Xml.XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strAxis1 As String, ByVal strAxis2 As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Int32 = 0, Optional ByVal strConitionElement As String = "")
        ' Any runtime error, such as a missing taxonomy row or a bad date, jumps to the handler at
        ' the end, which ends the current table but leaves the writer usable.
        On Error GoTo ErrHandlers
        Dim dsTable As New DataSet
        Dim dtTable As New DataTable
        Dim blnElementOpen As Boolean
        Dim drElementTaging As DataRow
        Dim strElementName As String
        Dim strColumnName As String
        Dim strMember1 As String
        Dim strMember2 As String
        Dim strElement As String
        Dim strCombinedMember As String
        Dim blnValueAssigned As Boolean
        Dim strPrefix As String
        Dim strContextRefenceID As String
        Dim strContextSuffix As String
        Dim strActualElement As String
        Dim strPrefix1 As String
        Dim intCol As Integer
        ' Tracks whether a fact's start tag has been written without its end tag, so the error
        ' handler can close it and keep the XML balanced.
        blnElementOpen = False
        ' The shared connection is reopened only when it is closed or broken; an open connection
        ' is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Only these four table names set the query text; any other name leaves StrSql with
        ' whatever text it already held.
        Select Case strTableName
            Case "DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding", "DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel", "NotesOfDefinedBenefitPlansFY12"
                ' FY and YearDetail go in as parameters, while company and report type are
                ' concatenated. Rows are sorted by member name so contexts and TAG numbers come
                ' out in member order.
                StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail=@YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by MemberName"
            Case "DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders"
                ' The top-10 shareholders table has two member columns, and sorting on both keeps
                ' the pairs grouped by the first member.
                StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail=@YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by MemberName1,MemberName2"
        End Select

        Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' A Nothing FY or year detail is sent as an empty string, so the query matches
        ' empty-string rows instead of failing on a null parameter.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        da.Fill(dsTable, "strTableName")
        dtTable = dsTable.Tables("strTableName")
        strMember1 = ""
        strMember2 = ""
        strColumnName = ""

        ' The prefix of the first axis is looked up once for the whole table and passed to every
        ' context call. Indexing the first match throws if the axis is missing from dtTaxonomy,
        ' which sends control to the error handler.
        strPrefix = dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix")
        If strPrefix = "" Then MsgBox(strTableName)
        strContextSuffix = ""
        ' One pass per data row; every qualifying column of a row shares that row's members and
        ' year.
        For intRow As Integer = 0 To dtTable.Rows.Count - 1
            Select Case strTableName
                ' For these director-report tables, the single member goes in the second-axis
                ' position and the first-axis member stays empty.
                Case "DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding", "DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
                    strMember1 = ""
                    strMember2 = dtTable.Rows(intRow)("MemberName")

                ' For the top-10 table, MemberName2 feeds the first axis and MemberName1 the
                ' second, the reverse of the column numbering.
                Case "DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders"
                    strMember1 = dtTable.Rows(intRow)("MemberName2")
                    strMember2 = dtTable.Rows(intRow)("MemberName1")

                ' For defined benefit plans, the single member goes in the first-axis position
                ' instead.
                Case "NotesOfDefinedBenefitPlansFY12"
                    strMember1 = dtTable.Rows(intRow)("MemberName")
                    strMember2 = ""
            End Select

            ' The year detail is taken from each row and overwrites the parameter, so the contexts
            ' below always follow the row's own year.
            strYearDetail = dtTable.Rows(intRow)("YearDetail")
            ' Asterisks are stripped from the first member only; the second member is used exactly
            ' as stored.
            strMember1 = strMember1.Replace("*", "").Trim()
            If strConitionElement <> "" Then
                If IIf(IsDBNull(dtTable.Rows(intRow).Item(strConitionElement)), "", dtTable.Rows(intRow).Item(strConitionElement)) <> "" Then
                End If
            End If
            For intCol = 0 To dtTable.Columns.Count - 1 'Loop for columns
                blnValueAssigned = False
                strActualElement = ""
                strColumnName = dtTable.Columns(intCol).ColumnName 'Year detail column
                strColumnName = strColumnName.Replace("*", "").Trim()
                'M-24 Loop against elements for finalizing
                If strTableName <> "" OrElse (strColumnName <> "" AndAlso strColumnName <> "") Then

                    ' Suffixes mark opening or closing balances of the same element; removing them
                    ' gives the element name. For example, "X-Opening" minus its 8 characters
                    ' gives "X", and "X-Brought Forward" minus 16 gives "X".
                    If strColumnName.EndsWith("-Opening") Then
                        strActualElement = strColumnName.Substring(0, strColumnName.Length - 8)
                    ElseIf strColumnName.EndsWith("-Closing") Then
                        strActualElement = strColumnName.Substring(0, strColumnName.Length - 8)
                    ElseIf strColumnName.EndsWith("-Brought Forward") Then
                        strActualElement = strColumnName.Substring(0, strColumnName.Length - 16)
                    ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                        strActualElement = strColumnName.Substring(0, strColumnName.Length - 25)
                    Else
                        strActualElement = strColumnName
                    End If

                    ' Columns that are not taxonomy elements are skipped. That includes MemberName
                    ' and YearDetail, unless a taxonomy element carries the same name.
                    If dtTaxonomy.Select(("ElementName ='" & strActualElement & "'")).Length = 0 Then
                        Continue For
                    End If

                    ' The element's own prefix is used for the fact's tag name, while strPrefix
                    ' belongs to the axis.
                    strPrefix1 = dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("Prefix")
                    If strPrefix1 = "" Then MsgBox(strActualElement)
                    'Check the Element is abstract or not
                    If dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("Abstract").ToString.ToLower <> "true" Then
                        'Check that the Dimension is not left blank and is mandatory
                        If dtMandatory.Select("ElementName='" & strActualElement & "'").Length > 0 Then
                            blnValueAssigned = True 'This value is for Checking
                        End If
                        If blnValueAssigned = False Then
                            ' A blank or null cell is never written unless the element is
                            ' mandatory.
                            If IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName)) <> "" Then
                                Select Case dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("DataType")
                                    ' Numeric types also need a nonzero Val, so 0, "0.00" or text
                                    ' that Val reads as 0 produces no fact. Every other type only
                                    ' needs non-empty text.
                                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                                        If Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName))) <> 0 Then
                                            blnValueAssigned = True 'This value is for Checking
                                        End If
                                    Case Else
                                        blnValueAssigned = True 'This value is for Checking
                                End Select
                            End If
                        End If

                        ' Exceptions for the defined benefit table. Net liability is always
                        ' written, and the change in plan assets is written whenever any of its
                        ' listed movement columns is nonzero, even if its own cell is zero.
                        If strTableName = "NotesOfDefinedBenefitPlansFY12" Then
                            If strActualElement = "LiabilityAssetOfDefinedBenefitPlans" Then
                                blnValueAssigned = True
                            End If
                            If strActualElement = "ChangesInPlanAssetsAtFairValue" Then
                                If (Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("AmalgamationsPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("AmalgamationsPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("DecreaseThroughBenefitsPaidPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("DecreaseThroughBenefitsPaidPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("IncreaseDecreaseThroughContributionsByPlanParticipantsPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("IncreaseDecreaseThroughContributionsByPlanParticipantsPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("IncreaseDecreaseThroughContributionsByEmployerPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("IncreaseDecreaseThroughContributionsByEmployerPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("IncreaseDecreaseThroughNetExchangeDifferencesPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("IncreaseDecreaseThroughNetExchangeDifferencesPlanAssetsAtFairValue"))) <> 0 Or Val(IIf(IsDBNull(dtTable.Rows(intRow).Item("DecreaseIncreaseThroughSettlementsPlanAssetsAtFairValue")), "", dtTable.Rows(intRow).Item("DecreaseIncreaseThroughSettlementsPlanAssetsAtFairValue"))) <> 0) Then
                                    blnValueAssigned = True
                                End If
                            End If
                        End If

                        If blnValueAssigned Then
                            ' The TAG counter is advanced before the duplicate check below, so a
                            ' skipped duplicate leaves a gap in the TAG numbers. lnTAG is ByRef,
                            ' so the caller continues from the last number.
                            lnTAG = lnTAG + 1
                            strContextRefenceID = ""
                            'For Duration type of context
                            If dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("PeriodType") = "duration" Then
                                CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContextSuffix, textWriter, strMember1, strPrefix, strAxis1, strMember1, strAxis2, strMember2, "", "", (intRow + 1).ToString, "", False, "")
                                strContextRefenceID = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContextSuffix
                            ElseIf dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("PeriodType") = "instant" Then
                                'For Instant type of context
                                If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                                    CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strContextSuffix, textWriter, strMember1, strPrefix, strAxis1, strMember1, strAxis2, strMember2, "", "", (intRow + 1).ToString, "", False, "")
                                    ' An empty suffix means no dimensional context applies, so a
                                    ' plain current- or prior-year instant context is created and
                                    ' referenced without a suffix.
                                    If strContextSuffix = "" Then
                                        CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                        strContextRefenceID = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString
                                    Else
                                        strContextRefenceID = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strContextSuffix
                                    End If
                                Else
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContextSuffix, textWriter, strMember1, strPrefix, strAxis1, strMember1, strAxis2, strMember2, "", "", (intRow + 1).ToString, "", False, "")
                                    If strContextSuffix = "" Then
                                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                        strContextRefenceID = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                    Else
                                        strContextRefenceID = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContextSuffix
                                    End If
                                End If
                            End If

                            If strTableName = "NotesOfDefinedBenefitPlansFY12" Then
                                ' For defined benefit plans, an element already tagged with the
                                ' same context is not written again, which avoids duplicate facts
                                ' when rows repeat a context.
                                If dtElementTaging.Select("ElementName ='" & strActualElement & "' And ContextRefence ='" & strContextRefenceID & "'").Length > 0 Then Continue For
                            End If
                            textWriter.WriteStartElement(strPrefix1 & ":" & strActualElement)
                            blnElementOpen = True
                            ' The status label and DoEvents keep the form responsive and show
                            ' progress during long writes.
                            lblStatus2.Text = "Writing Taxonomy Element : " & strActualElement
                            Application.DoEvents()
                            textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                            ' The decimals attribute depends on the data type. Percents get 4,
                            ' decimal and pure values get 2, per-share values get INF, and
                            ' monetary and share values get the caller's strDecimals. Other types
                            ' get no decimals attribute.
                            Select Case dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("DataType")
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

                            ' The contextRef attribute is omitted only when neither period-type
                            ' branch ran, that is, when PeriodType is neither duration nor
                            ' instant.
                            If strContextRefenceID <> "" Then
                                textWriter.WriteAttributeString("contextRef", strContextRefenceID)
                            End If

                            Select Case dtTaxonomy.Select("ElementName='" & strActualElement & "'")(0)("DataType")
                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                    textWriter.WriteAttributeString("unitRef", "INR")
                                    ' Monetary amounts are scaled by the company's rounding level
                                    ' before writing; a null cell is treated as 0.
                                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), 0, dtTable.Rows(intRow).Item(strColumnName)))))
                                Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                    textWriter.WriteAttributeString("unitRef", "INR")
                                    textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), 0, dtTable.Rows(intRow).Item(strColumnName))))
                                Case "num:perShareItemType", "num:pershareitemtype"
                                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                    textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), 0, dtTable.Rows(intRow).Item(strColumnName))))
                                ' Percent and pure values are stored as whole percentages and
                                ' written as fractions with six decimals, a leading zero and no
                                ' grouping. For example, 12.5 becomes 0.125000.
                                Case "num:percentItemType", "num:percentitemtype"
                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), 0, dtTable.Rows(intRow).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), 0, dtTable.Rows(intRow).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                    textWriter.WriteAttributeString("unitRef", "Shares")
                                    textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), 0, dtTable.Rows(intRow).Item(strColumnName))))
                                ' Dates are parsed with CDate, which follows the current culture,
                                ' and written in ISO form. A blank date leaves the element empty.
                                Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                    If IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName)) <> "" Then
                                        textWriter.WriteString(CDate(CStr(dtTable.Rows(intRow).Item(strColumnName))).ToString("yyyy-MM-dd"))
                                    End If
                                ' Only TRUE, 1, YES and Y, ignoring case and surrounding spaces,
                                ' become "true"; anything else, including a blank mandatory value,
                                ' is written as "false".
                                Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                    Dim strXbrlBoolean As String
                                    Dim strXbrlValue As String = UCase(CStr(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName))).Trim)
                                    Select Case strXbrlValue
                                        Case "TRUE", "1", "YES", "Y"
                                            strXbrlBoolean = "true"
                                        Case Else
                                            strXbrlBoolean = "false"
                                    End Select
                                    textWriter.WriteString(strXbrlBoolean)
                                Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                    Dim strValueFromDB As String
                                    Dim strValueFromHTML As String
                                    Dim brDisc As WebBrowser

                                    ' Text blocks starting with "{\" are treated as RTF and loaded
                                    ' through the shared rDisclosure control; other text is loaded
                                    ' as plain text. Either way the control's RTF is what gets
                                    ' converted.
                                    If IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName)).ToString.StartsWith("{\") Then
                                        rDisclosure.Rtf = IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName))
                                    Else
                                        rDisclosure.Text = IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName))
                                    End If

                                    ' A blank text block leaves the fact element empty.
                                    If rDisclosure.Text.Trim <> "" Then
                                        ' The primary converter honours the border and
                                        ' without-Word options. An empty result sends the text
                                        ' through the slower browser path below.
                                        strValueFromHTML = XBRL.ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                        If strValueFromHTML = "" Then
                                            Dim objRHTML As New RTFtoHTML
                                            objRHTML.rtf = rDisclosure.Rtf
                                            ' The fallback writes RTFtoHTML output to a temp file
                                            ' numbered by lnDisclosure. Incrementing that counter
                                            ' after each use gives every disclosure its own file
                                            ' name.
                                            IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRHTML.html)
                                            brDisc = New WebBrowser
                                            brDisc.Visible = False
                                            brDisc.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                            ' Messages are pumped until the hidden browser
                                            ' finishes loading, since DocumentText is not complete
                                            ' before then.
                                            While (brDisc.ReadyState <> WebBrowserReadyState.Complete)
                                                System.Windows.Forms.Application.DoEvents()
                                            End While
                                            ' WriteString escapes markup, so the HTML is stored as
                                            ' escaped text inside the element.
                                            textWriter.WriteString(brDisc.DocumentText)
                                            lnDisclosure = lnDisclosure + 1
                                            brDisc.Stop()
                                            brDisc.Dispose()
                                        Else
                                            strValueFromHTML = CleanHtml(strValueFromHTML, chkIncludeBorder.Checked)
                                            ' If cleaning the HTML leaves nothing, the plain text
                                            ' of the disclosure is written instead.
                                            textWriter.WriteString(IIf(String.IsNullOrEmpty(strValueFromHTML), rDisclosure.Text, strValueFromHTML).ToString())
                                        End If
                                    End If
                                Case Else
                                    ' All other types, such as strings, are written trimmed after
                                    ' ReplaceSpecialCharacter, with null treated as empty.
                                    textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtTable.Rows(intRow).Item(strColumnName)), "", dtTable.Rows(intRow).Item(strColumnName))).Trim))
                            End Select
                            textWriter.WriteEndElement()
                            blnElementOpen = False
                            ' Each written fact is registered with its element, TAG id, context,
                            ' table and company. The duplicate check above relies on this
                            ' register.
                            drElementTaging = dtElementTaging.NewRow()
                            drElementTaging.Item("ElementName") = strActualElement
                            drElementTaging.Item("TAGName") = "TAG" & lnTAG.ToString
                            drElementTaging.Item("ContextRefence") = strContextRefenceID
                            drElementTaging.Item("TableName") = strTableName
                            drElementTaging.Item("CompanyID") = intCompanyID
                            dtElementTaging.Rows.Add(drElementTaging)

                        End If
                    End If
                End If
            Next

        Next

ExitHandlers:
        Exit Sub
ErrHandlers:
        ' Two message boxes are shown, the raw error and a table-specific one. The pending element
        ' is closed between them so later tables still nest correctly.
        MsgBox(Err.Description)
        If blnElementOpen Then textWriter.WriteEndElement()

        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and leaves through the normal exit, so rows after the failing
        ' one in this table are not written.
        Resume ExitHandlers

    End Sub

#End Region
End Class
