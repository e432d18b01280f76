' Reads one company's rows for a financial year, year detail and report type from the named table,
' and turns each row's populated columns into XBRL facts on the shared XmlTextWriter. Each column
' name is mapped to a taxonomy element by stripping a period suffix. The element's entry in
' dtTaxonomy then decides whether the fact is written, which context it gets, and how its
' decimals, unit and value are formatted. Context elements are written through
' CreateContextReferenceNew or CreateContextReferenceCYPY before each fact. The ByRef lnTAG
' counter numbers facts across calls, and every fact written is logged in dtElementTaging.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strDecimals is used only for monetary and shares facts. The strYearDetail argument filters
    ''' the query, but it is then overwritten by each row's own YearDetail value.
    ''' </summary>
    Private Sub WriteDetailsOfShareholdingPatternOfPromotersAndPublic(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strAxis1 As String, ByVal strAxis2 As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        ' Any runtime error jumps to err_Handler, which ends the method, so the rows and columns
        ' after the failing one are not written.
        On Error GoTo err_Handler
        Dim dsNew As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim sContextRef, sContextID, strColumnName As String
        Dim strElementName1 As String
        Dim sElementMemberCon, sElementMemnerID As String
        Dim strMemberName As String
        Dim isFirstElement As Boolean = False
        Dim blnMandetoryFlagFound As Boolean
        Dim strPrefix, strElementPrefix As String

        ' Only a Closed or Broken connection is replaced. The new connection is built from
        ' strRegConnectionString and opened before the adapter uses it.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The table name is bracketed with any "]" doubled so it stays one quoted identifier. FY
        ' and YearDetail go in as parameters. Ordering by ID makes facts come out in the table's
        ' row order.
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail=@YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by ID"

        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        ' If(..., "") turns a Nothing value into an empty string, so both parameters always carry
        ' a value.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' The DataSet table is named with the literal text "strTableName", and the next line reads
        ' it back by that same literal.
        da.Fill(dsNew, "strTableName")
        dt = dsNew.Tables("strTableName")
        lblStatus2.Text = ""

        ' The prefix comes from the first taxonomy row for strAxis1. If there is no such row, the
        ' (0) index raises an error that goes to err_Handler. An empty prefix only shows the table
        ' name and processing continues.
        strPrefix = CStr(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix"))
        If strPrefix = "" Then
            MsgBox(strTableName)
        End If

        sContextID = ""
        For intRow As Integer = 0 To dt.Rows.Count - 1
            Dim strChildandParentContext As String = ""
            Dim strChildandParentName As String = ""
            strChildandParentContext = dt.Rows(intRow).Item("ParentMember")
            strChildandParentName = dt.Rows(intRow).Item("MemberName")
            ' Rows under the top member, or whose parent equals the member itself, produce no
            ' facts at all.
            If strChildandParentContext = "ShareholdingPatternOfPromotersAndPublicMember" Then GoTo Skip
            If strChildandParentContext = strChildandParentName Then GoTo Skip
            sElementMemberCon = strChildandParentContext
            sElementMemnerID = strChildandParentName
            strMemberName = strChildandParentName
            ' The last four characters of this value become the context year. For example, a value
            ' ending in "2024" gives 2024 for current contexts and 2023 for opening ones.
            strYearDetail = dt.Rows(intRow).Item("YearDetail")

            ' Only the member name passed for the context is stripped of asterisks;
            ' sElementMemnerID keeps the raw value.
            strMemberName = strMemberName.Replace("*", "").Trim()

            If strConitionElement <> "" Then
                If IIf(IsDBNull(dt.Rows(intRow).Item(strConitionElement)), "", dt.Rows(intRow).Item(strConitionElement)) <> "" Then
                End If
            End If

            ' Every column, including key columns, is tried. Only names that resolve to a taxonomy
            ' element get past the lookup below.
            For intCol As Integer = 0 To dt.Columns.Count - 1
                blnMandetoryFlagFound = False
                strElementName1 = ""
                strColumnName = ""
                strColumnName = dt.Columns(intCol).ColumnName
                strColumnName = strColumnName.Replace("*", "").Trim()

                ' The cut lengths match the suffixes: "-Opening" and "-Closing" are 8 characters,
                ' "-Brought Forward" is 16 and "-Carried to Balance Sheet" is 25. For example,
                ' "SharesHeld-Opening" gives "SharesHeld".
                If strColumnName.EndsWith("-Opening") Then
                    strElementName1 = strColumnName.Substring(0, strColumnName.Length - 8)
                ElseIf strColumnName.EndsWith("-Closing") Then
                    strElementName1 = strColumnName.Substring(0, strColumnName.Length - 8)
                ElseIf strColumnName.EndsWith("-Brought Forward") Then
                    strElementName1 = strColumnName.Substring(0, strColumnName.Length - 16)
                ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                    strElementName1 = strColumnName.Substring(0, strColumnName.Length - 25)
                Else
                    strElementName1 = strColumnName
                End If

                ' Columns with no matching taxonomy element are skipped without any message.
                If dtTaxonomy.Select("ElementName ='" & strElementName1 & "'").Length = 0 Then Continue For

                strElementPrefix = CStr(dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("Prefix"))
                If strElementPrefix = "" Then
                    MsgBox(strElementName1)
                End If

                ' Abstract elements never receive a fact.
                If dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("Abstract").ToString().ToLower() = "true" Then
                    Continue For
                End If

                ' Elements listed in dtMandatory are written even when empty or zero. Other
                ' elements are written only when the cell is non-empty, and numeric types also
                ' need Val <> 0. For example, "0" or "abc" in a monetary column is skipped, while
                ' "abc" in a text column is written.
                If dtMandatory.Select("ElementName='" & strElementName1 & "'").Length > 0 Then
                    blnMandetoryFlagFound = True
                End If
                If blnMandetoryFlagFound = False Then
                    If IIf(IsDBNull(dt.Rows(intRow).Item(strColumnName)), "", dt.Rows(intRow).Item(strColumnName)) <> "" Then
                        Select Case dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                If Val(IIf(IsDBNull(dt.Rows(intRow).Item(strColumnName)), "", dt.Rows(intRow).Item(strColumnName))) <> 0 Then
                                    blnMandetoryFlagFound = True
                                End If
                            Case Else
                                blnMandetoryFlagFound = True
                        End Select
                    End If
                End If

                If blnMandetoryFlagFound = False Then GoTo NextColumn

                ' The counter is incremented before the fact is written. Because it is ByRef,
                ' "TAG" ids keep increasing across successive calls with the same variable.
                lnTAG = lnTAG + 1
                sContextRef = ""
                ' Duration facts get "D" + year + "-" + sContextID. Instant facts use the previous
                ' year for "-Opening" and "-Brought Forward" columns, otherwise the row's year. If
                ' sContextID is empty after the call, a plain context such as "I2023" is created
                ' instead. Any other PeriodType leaves sContextRef empty, so no contextRef
                ' attribute is written.
                If dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("PeriodType") = "duration" Then

                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, sContextID, textWriter, strMemberName, strPrefix, strAxis1, sElementMemberCon, strAxis2, sElementMemnerID, "", "", "", "", False, "")
                    sContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & sContextID
                ElseIf dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("PeriodType") = "instant" Then
                    If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then

                        ' Right(...) returns a string; VB converts it to a number for the
                        ' subtraction, so "2024" - 1 gives 2023.
                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1), strTableName, sContextID, textWriter, strMemberName, strPrefix, strAxis1, sElementMemberCon, strAxis2, sElementMemnerID, "", "", "", "", False, "")
                        If sContextID = "" Then

                            CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1), textWriter)
                            sContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1)
                        Else
                            sContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1) & "-" & sContextID
                        End If
                    Else

                        CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, sContextID, textWriter, strMemberName, strPrefix, strAxis1, sElementMemberCon, strAxis2, sElementMemnerID, "", "", "", "", False, "")
                        If sContextID = "" Then

                            CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                            sContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                        Else
                            sContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & sContextID
                        End If
                    End If
                End If

                ' Setting isFirstElement right after opening the element lets err_Handler close it
                ' if an error occurs before WriteEndElement.
                textWriter.WriteStartElement(strElementPrefix & ":" & strElementName1)
                isFirstElement = True
                lblStatus2.Text = "Writing Taxonomy Element : " & strElementName1
                ' DoEvents lets the status label repaint during long runs.
                Application.DoEvents()

                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                ' Monetary and shares facts take the caller's decimals. Percent uses 4, decimal
                ' and pure use 2, and per-share uses INF. All other types get no decimals
                ' attribute.
                Select Case dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("DataType")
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

                If sContextRef <> "" Then
                    textWriter.WriteAttributeString("contextRef", sContextRef)
                End If

                ' Monetary values are scaled through ConvertToActualAmount using the company
                ' rounding level. Percent and pure values are divided by 100 and formatted to 6
                ' places with a leading zero and no grouping, so 12.5 is written as "0.125000".
                Select Case dtTaxonomy.Select("ElementName='" & strElementName1 & "'")(0)("DataType")
                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, 0, dt.Rows(intRow)(strColumnName)))))
                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, 0, dt.Rows(intRow)(strColumnName))))
                    Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, 0, dt.Rows(intRow)(strColumnName))))
                    Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, 0, dt.Rows(intRow)(strColumnName))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                    Case "xbrli:pureItemType", "xbrli:pureitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, 0, dt.Rows(intRow)(strColumnName))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("unitRef", "Shares")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, 0, dt.Rows(intRow)(strColumnName))))
                    Case "xbrli:dateItemType", "xbrli:dateitemtype"
                        ' An empty date leaves the element empty. Otherwise the text is parsed by
                        ' CDate under the current culture and written as yyyy-MM-dd.
                        If IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, "", dt.Rows(intRow)(strColumnName)) <> "" Then
                            textWriter.WriteString(CDate(CStr(dt.Rows(intRow)(strColumnName))).ToString("yyyy-MM-dd"))
                        End If
                    Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                        Dim strData As String
                        ' After trimming and upper-casing, TRUE, 1, YES or Y becomes "true".
                        ' Anything else, including an empty cell, becomes "false".
                        Dim strBoolean As String = UCase(CStr(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, "", dt.Rows(intRow)(strColumnName))).Trim)
                        If strBoolean = "TRUE" OrElse strBoolean = "1" OrElse strBoolean = "YES" OrElse strBoolean = "Y" Then
                            strData = "true"
                        Else
                            strData = "false"
                        End If
                        textWriter.WriteString(strData)
                    Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"


                        Dim wbTB As WebBrowser
                        ' Text starting with "{\" is treated as RTF and loaded through the Rtf
                        ' property; anything else is loaded as plain text. An empty result writes
                        ' nothing inside the element.
                        If IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, "", dt.Rows(intRow)(strColumnName)).ToString.StartsWith("{\") = True Then
                            rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, "", dt.Rows(intRow)(strColumnName))
                        Else
                            rDisclosure.Text = IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, "", dt.Rows(intRow)(strColumnName))
                        End If

                        If rDisclosure.Text.Trim <> "" Then
                            ' Rtf is read back from rDisclosure whether the cell held RTF or plain
                            ' text, so the converter always receives RTF.
                            Dim strhtm As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim

                            ' When the converter returns nothing, the RTFtoHTML output is saved as
                            ' a temp .htm file and loaded into a hidden WebBrowser. The loop waits
                            ' until loading completes, then the browser's DocumentText is written.
                            ' lnDisclosure gives each such file a distinct name.
                            If strhtm = "" Then
                                wbTB = New WebBrowser
                                Dim ObjRTFtoHTML As New RTFtoHTML
                                ObjRTFtoHTML.rtf = rDisclosure.Rtf

                                File.WriteAllText(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm", ObjRTFtoHTML.html)

                                wbTB.Visible = False
                                wbTB.Navigate(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                While (wbTB.ReadyState <> WebBrowserReadyState.Complete)
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                                textWriter.WriteString(wbTB.DocumentText)
                                lnDisclosure += 1
                                wbTB.Stop()
                                wbTB.Dispose()
                            Else
                                ' If cleaning leaves an empty string, the plain text of the
                                ' disclosure is written instead of HTML.
                                strhtm = CleanHtml(strhtm, Me.chkIncludeBorder.Checked)
                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strhtm), rDisclosure.Text, strhtm).ToString())
                            End If

                        End If

                    Case Else
                        ' All remaining types are written as trimmed text passed through
                        ' ReplaceSpecialCharacter.
                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(intRow)(strColumnName)) = True, "", dt.Rows(intRow)(strColumnName))).Trim))
                End Select
                textWriter.WriteEndElement()
                isFirstElement = False

                ' One row per written fact links the element, its TAG id, its context, the table
                ' and the company.
                dr = dtElementTaging.NewRow
                dr("ElementName") = strElementName1
                dr("TAGName") = "TAG" & lnTAG.ToString
                dr("ContextRefence") = sContextRef
                dr("TableName") = strTableName
                dr("CompanyID") = intCompanyID
                dtElementTaging.Rows.Add(dr)
' Target of the GoTo used when a column is not to be written.
NextColumn:
            Next
Skip:
        Next
exit_Handler:
        Exit Sub
' Shows the error, closes any fact element left open so the writer's nesting stays balanced, names
' the failing table, and then leaves through exit_Handler.
err_Handler:
        MsgBox(Err.Description)
        If isFirstElement = True Then   'if Element writen the  add />' so this do not step if No element is written
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume exit_Handler
    End Sub


End Class
