' Writes XBRL facts for a provisions break-up table into an instance document that the caller is
' already writing through an XmlTextWriter. It loads the table's rows for the company, financial
' year, report type and one year detail. It also loads the same rows across every year detail of
' that year, which are used only to total values when deciding whether a zero should still be
' reported. For each member column whose Provisions row holds a value, each row's element name is
' mapped to a taxonomy element, given a context and written with decimals, unit and a formatted
' value. Every written fact is logged in dtElementTaging, which keeps tag ids unique through the
' shared lnTAG counter and stops a second fact with the same element and context.
Imports System.IO
Imports System.Xml
Imports System.Object
Imports System.Math
Imports System.ComponentModel
Imports Microsoft.Office.Interop

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits the facts for one year detail of strTableName; lnTAG is shared with the caller and
    ''' rises by one per fact, so ids stay unique across calls. intRowRef is not read here. Any
    ''' runtime error, including an element missing from dtTaxonomy, jumps to L1, which ends this
    ''' table's output without stopping the caller.
    ''' </summary>
    Private Sub WriteDiscloserofBreakupofProvision(strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional intRowRef As Integer = 0)

        ' With On Error GoTo, an index such as Select(...)(0) on an empty result does not end the
        ' program; it jumps to the handler, which closes the open element and exits.
        On Error GoTo L1
        Dim daTable As SqlClient.SqlDataAdapter
        Dim dsTable As New DataSet
        Dim dtTable As New DataTable

        Dim dsMandatoryTable As New DataSet
        Dim dtMandatoryTable As New DataTable

        Dim objDataRow As DataRow

        Dim strContextID As String, strYearElementID As String
        Dim strCurrentElementName As String = ""
        Dim strPrefix As String
        Dim strMemberName As String = ""
        Dim blnWrite As Boolean
        ' Set only while a fact element is open, so the handler knows whether one WriteEndElement
        ' is owed.
        Dim blnElementOpen As Boolean = False


        lblStatus2.Text = ""
        ' The shared connection is rebuilt from the registered connection string when it is closed
        ' or broken, so the queries below always run on an open connection.
        If (cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken) Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Rows for the current year detail only, in ID order; the output follows this order. FY
        ' and YearDetail go in as parameters, and a Nothing value is sent as an empty string.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        daTable = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daTable.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        daTable.Fill(dsTable, "strTableName")
        dtTable = dsTable.Tables("strTableName")

        ' The same table without the YearDetail filter, so it holds the rows of every year detail
        ' of the financial year; it is read only for the totals that decide whether zero values
        ' are still written.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim daMandatoryrTable As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daMandatoryrTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))


        daMandatoryrTable.Fill(dsMandatoryTable, "strTableName")
        dtMandatoryTable = dsMandatoryTable.Tables("strTableName")

        Dim strMandatory As String = ""
        Dim lnTAGRows As Integer, lnTAGCols As Integer

        Dim strPrefixTPPD As String = ""
        Dim strTPPDAxis As String = "ClassificationBasedOnTimePeriodAxis"

        ' Prefix of the time-period axis that the dimensional contexts use; if the taxonomy lacks
        ' this element, the (0) index fails and the handler ends the method.
        strPrefixTPPD = dtTaxonomy.Select("ElementName='" & strTPPDAxis & "'")(0).Item("Prefix")

        ' An empty prefix only raises a message naming the axis; processing continues with the
        ' empty prefix.
        If strPrefixTPPD = "" And strTPPDAxis <> "" Then
            MsgBox(strTPPDAxis)

        End If

        For lnTAGCols = 0 To dtTable.Columns.Count - 1
            strMandatory = ""

            ' Only columns whose names end in "Member" carry values; each one becomes a member of
            ' the time-period axis in its contexts. The "*" marker is removed before the name is
            ' used.
            If dtTable.Columns(lnTAGCols).ColumnName.EndsWith("Member") Then
                strMemberName = dtTable.Columns(lnTAGCols).ColumnName
                strMemberName = strMemberName.Replace("*", "").Trim

                ' Reset for each column so that a value from the previous member cannot leak into
                ' this member's context ids.
                strMandatory = ""


                ' A member column is processed only when a Provisions row exists and its cell in
                ' that column is non-empty text; a DBNull cell converts to an empty string, so the
                ' whole column is skipped.
                If dtTable.Select("ElementName='Provisions'").Length > 0 Then

                    If dtTable.Select("ElementName='Provisions'")(0).Item(strMemberName).ToString <> "" Then
                        For lnTAGRows = 0 To dtTable.Rows.Count - 1

                            blnWrite = False

                            strCurrentElementName = ""


                            'Check Element Id Exist

                            strYearElementID = dtTable.Rows(lnTAGRows).Item("ElementName")
                            ' Row labels may carry "*" markers, which are removed before the name
                            ' is matched against the taxonomy.
                            strYearElementID = strYearElementID.Replace("*", "").Trim


                            ' The period suffix is cut off to get the taxonomy element name; the
                            ' suffix lengths are 8, 8, 16 and 25 characters. For example,
                            ' "XProvision-Opening" becomes "XProvision". The full label is kept in
                            ' strYearElementID for choosing the period and for totalling.
                            If strYearElementID.EndsWith("-Opening") Then
                                strCurrentElementName = strYearElementID.Substring(0, strYearElementID.Length - 8)
                            ElseIf strYearElementID.EndsWith("-Closing") Then
                                strCurrentElementName = strYearElementID.Substring(0, strYearElementID.Length - 8)
                            ElseIf strYearElementID.EndsWith("-Brought Forward") Then
                                strCurrentElementName = strYearElementID.Substring(0, strYearElementID.Length - 16)
                            ElseIf strYearElementID.EndsWith("-Carried to Balance Sheet") Then
                                strCurrentElementName = strYearElementID.Substring(0, strYearElementID.Length - 25)
                            Else
                                strCurrentElementName = strYearElementID
                            End If


                            ' Labels with no taxonomy element produce no fact.
                            If dtTaxonomy.Select("ElementName ='" & strCurrentElementName & "'").Length = 0 Then
                            Else
                                strPrefix = dtTaxonomy.Select("ElementName='" & strCurrentElementName & "'")(0).Item("Prefix")

                                ' An empty prefix only raises a message naming the element; the
                                ' fact is still written, with a leading ":" in its name.
                                If strPrefix = "" Then


                                    MsgBox(strCurrentElementName)

                                End If
                                ' Abstract elements never become facts; the whole write decision
                                ' below applies only to concrete elements.
                                If dtTaxonomy.Select("ElementName='" & strCurrentElementName & "'")(0).Item("Abstract").ToString.ToLower <> "true" Then

                                    ' Elements listed in dtMandatory are always written, whatever
                                    ' their value.
                                    If dtMandatory.Select("ElementName='" & strCurrentElementName & "'").Length > 0 Then
                                        blnWrite = True
                                    End If

                                    ' CSRExpenditureProvision is written when its own cell
                                    ' converts to non-empty text, when the current Provisions cell
                                    ' is above zero, or when the Provisions cells of all year
                                    ' details sum to non-zero.
                                    If strCurrentElementName = "CSRExpenditureProvision" Then
                                        ' A DBNull cell is replaced by 0, whose text "0" is
                                        ' non-empty, so only a cell holding an empty string fails
                                        ' this test.
                                        If IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName)).ToString() <> "" Then
                                            blnWrite = True
                                        End If

                                        If blnWrite = False Then
                                            If Val(dtTable.Select("ElementName='Provisions'")(0).Item(strMemberName).ToString) > 0 Then
                                                blnWrite = True
                                            End If
                                        End If

                                        If blnWrite = False Then
                                            Dim i As Integer
                                            Dim dblTotal As Double = 0
                                            ' The loop runs once per Provisions row found across
                                            ' all year details; for example, rows holding 0 and
                                            ' 250 give a total of 250, so the fact is written.
                                            For i = 0 To Val(dtMandatoryTable.Select("ElementName='Provisions'").Length) - 1
                                                dblTotal += Val(dtMandatoryTable.Select("ElementName='Provisions'")(i).Item(strMemberName).ToString)

                                            Next
                                            If dblTotal <> 0 Then
                                                blnWrite = True
                                            End If
                                        End If
                                    End If

                                    If blnWrite = False Then


                                        ' This is the general rule for rows not yet marked for
                                        ' writing. A DBNull cell becomes 0 and passes this text
                                        ' test, so the data type then decides.
                                        If IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName)).ToString <> "" Then
                                            Select Case dtTaxonomy.Select("ElementName='" & strCurrentElementName & "'")(0).Item("DataType")

                                                ' For numeric types a zero is written only when the
                                                ' same full label (suffix included) totals above
                                                ' zero across all year details. For example, 0 this
                                                ' year and 500 in another gives 500, so the zero is
                                                ' reported and the years match. Totals of zero or
                                                ' below skip the fact.
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                    If Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName))) <> 0 Then
                                                        blnWrite = True
                                                    End If

                                                    If blnWrite = False Then

                                                        Dim i As Integer
                                                        Dim dblTotal As Double = 0
                                                        For i = 0 To Val(dtMandatoryTable.Select("ElementName='" & strYearElementID & "'").Length) - 1
                                                            dblTotal += Val(dtMandatoryTable.Select("ElementName='" & strYearElementID & "'")(i).Item(strMemberName).ToString)

                                                        Next
                                                        If dblTotal > 0 Then
                                                            blnWrite = True
                                                        End If
                                                    End If


                                                ' Every non-numeric type, such as text, date,
                                                ' boolean or text block, is written once the cell
                                                ' passes the test above, even when it was null.
                                                Case Else
                                                    blnWrite = True
                                            End Select


                                        End If
                                    End If
                                End If


                                If blnWrite = True Then
                                    strContextID = ""

                                    ' The period comes from the last four characters of
                                    ' strYearDetail. Duration facts use that year, and instant
                                    ' facts use it for closing balances. If PeriodType is neither
                                    ' value, strContextID stays empty and no contextRef is
                                    ' written.
                                    Select Case dtTaxonomy.Select("ElementName='" & strCurrentElementName & "'")(0).Item("PeriodType")
                                        Case "duration"
                                            ' These two elements use the plain context with no
                                            ' member dimension, with an id such as "D2024". All
                                            ' other elements get a dimensional context for the
                                            ' member column, and the id appends strMandatory as it
                                            ' stands after the context call.
                                            If strCurrentElementName = "NatureOfOtherProvisions" Or strCurrentElementName = "ShareProvisionsJointVentures" Then
                                                CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)

                                                strContextID = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                            Else
                                                CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMandatory, textWriter, strMemberName, strPrefixTPPD, strTPPDAxis, strMemberName, "", "", "", "", "", "", False, "")

                                                strContextID = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMandatory
                                            End If

                                        Case "instant"
                                            ' Opening and brought-forward balances are reported at
                                            ' the previous year's instant. For example, a year
                                            ' detail ending in 2024 gives "I2023", or "I2023-"
                                            ' followed by strMandatory.
                                            If strYearElementID.EndsWith("-Opening") Or strYearElementID.EndsWith("-Brought Forward") Then
                                                If strCurrentElementName = "NatureOfOtherProvisions" Or strCurrentElementName = "ShareProvisionsJointVentures" Then
                                                    CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, textWriter)

                                                    strContextID = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString
                                                Else
                                                    CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMandatory, textWriter, strMemberName, strPrefixTPPD, strTPPDAxis, strMemberName, "", "", "", "", "", "", False, "")

                                                    strContextID = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMandatory
                                                End If
                                            Else
                                                ' Closing, carried-forward and unsuffixed instant
                                                ' rows use the current year's instant, for example
                                                ' "I2024".
                                                If strCurrentElementName = "NatureOfOtherProvisions" Or strCurrentElementName = "ShareProvisionsJointVentures" Then
                                                    CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)

                                                    strContextID = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)

                                                Else
                                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMandatory, textWriter, strMemberName, strPrefixTPPD, strTPPDAxis, strMemberName, "", "", "", "", "", "", False, "")

                                                    strContextID = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMandatory
                                                End If
                                            End If


                                    End Select

                                    ' Skips a fact whose element and context were already written
                                    ' by this or an earlier call, because a duplicate fact would
                                    ' repeat the same value in the instance.
                                    If dtElementTaging.Select("ElementName ='" & strCurrentElementName & "' And ContextRefence ='" & strContextID & "'").Length <= 0 Then
                                        lnTAG += 1

                                        textWriter.WriteStartElement(strPrefix & ":" & strCurrentElementName)
                                        blnElementOpen = True
                                        lblStatus2.Text = "Writing Taxonomy Element : " & strCurrentElementName
                                        ' Lets the form repaint so the status label shows progress
                                        ' during a long write.
                                        Application.DoEvents()

                                        ' The id uses the counter just incremented, giving TAG1,
                                        ' TAG2 and so on across the whole document.
                                        textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                                        ' Monetary and share facts use the caller's decimals,
                                        ' percents use 4, decimal and pure items use 2, and
                                        ' per-share values use INF. Other types get no decimals
                                        ' attribute.
                                        Select Case dtTaxonomy.Select("ElementName='" & strCurrentElementName & "'")(0).Item("DataType")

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


                                        If strContextID <> "" Then
                                            textWriter.WriteAttributeString("contextRef", strContextID)
                                        End If

                                        ' The unit and the value format follow the data type.
                                        ' Types with no case here get no unit.
                                        Select Case dtTaxonomy.Select("ElementName='" & strCurrentElementName & "'")(0).Item("DataType")

                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"

                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                ' Monetary values are rescaled by the company's
                                                ' rounding level through ConvertToActualAmount
                                                ' before writing.
                                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName)))))
                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName))))
                                            Case "num:perShareItemType", "num:pershareitemtype"

                                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName))))
                                            Case "num:percentItemType", "num:percentitemtype"

                                                textWriter.WriteAttributeString("unitRef", "Pure")

                                                ' Percent input is stored as a whole percentage and
                                                ' written as a ratio with six decimals, a leading
                                                ' zero and no grouping; for example, 12.5 becomes
                                                ' 0.125000.
                                                textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName))) * 0.01), 6, TriState.True, TriState.False, TriState.False))



                                            Case "xbrli:pureItemType", "xbrli:pureitemtype"

                                                textWriter.WriteAttributeString("unitRef", "Pure")

                                                ' Pure items are scaled the same way as percents;
                                                ' for example, 40 becomes 0.400000.
                                                textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName))) * 0.01), 6, TriState.True, TriState.False, TriState.False))

                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Shares")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), 0, dtTable.Rows(lnTAGRows).Item(strMemberName))))
                                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                ' An empty or null date leaves the element with no
                                                ' text. Otherwise the value is parsed and written as
                                                ' yyyy-MM-dd.
                                                If IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), "", dtTable.Rows(lnTAGRows).Item(strMemberName)) <> "" Then
                                                    textWriter.WriteString(CDate(CStr(dtTable.Rows(lnTAGRows).Item(strMemberName))).ToString("yyyy-MM-dd"))
                                                End If

                                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                Dim strValue As String
                                                ' Matching is case-insensitive because the value is
                                                ' upper-cased first. TRUE, 1, YES and Y give "true";
                                                ' anything else, including a null cell, gives
                                                ' "false".
                                                Dim strTemp As String = UCase(CStr(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), "", dtTable.Rows(lnTAGRows).Item(strMemberName))).Trim)
                                                If strTemp = "TRUE" OrElse strTemp = "1" OrElse strTemp = "YES" OrElse strTemp = "Y" Then
                                                    strValue = "true"
                                                Else
                                                    strValue = "false"
                                                End If
                                                textWriter.WriteString(strValue)

                                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"

                                                Dim objBrowser As WebBrowser

                                                ' Text that starts with "{\" is loaded into the
                                                ' form's rich text box as RTF; anything else is
                                                ' loaded as plain text. In both cases the box's Rtf
                                                ' then holds the same content for the conversion
                                                ' below.
                                                If IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), "", dtTable.Rows(lnTAGRows).Item(strMemberName)).ToString.StartsWith("{\") Then
                                                    rDisclosure.Rtf = IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), "", dtTable.Rows(lnTAGRows).Item(strMemberName))

                                                Else
                                                    rDisclosure.Text = IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), "", dtTable.Rows(lnTAGRows).Item(strMemberName))

                                                End If

                                                ' A disclosure that is blank after trimming leaves
                                                ' the element empty.
                                                If rDisclosure.Text.Trim <> "" Then


                                                    Dim strTempDisclosure As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                    ' When the main converter returns nothing, the RTF
                                                    ' is turned into HTML in a temporary file. A hidden
                                                    ' WebBrowser loads the file, and its document text
                                                    ' is written.
                                                    If strTempDisclosure = "" Then
                                                        Dim objRTFtoHTML As New RTFtoHTML()
                                                        objRTFtoHTML.rtf = rDisclosure.Rtf
                                                        IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
                                                        objBrowser = New WebBrowser
                                                        objBrowser.Visible = False
                                                        objBrowser.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")

                                                        ' Messages are pumped until the page finishes
                                                        ' loading, because DocumentText is read only after
                                                        ' ReadyState reaches Complete.
                                                        Do While objBrowser.ReadyState <> WebBrowserReadyState.Complete
                                                            Application.DoEvents()
                                                        Loop

                                                        textWriter.WriteString(objBrowser.DocumentText)

                                                        ' Raising the counter gives the next fallback
                                                        ' disclosure a new temporary file name.
                                                        lnDisclosure += 1
                                                        objBrowser.Stop()
                                                        objBrowser.Dispose()
                                                    Else

                                                        strTempDisclosure = CleanHtml(strTempDisclosure, chkIncludeBorder.Checked)

                                                        ' If cleaning leaves an empty string, the plain text
                                                        ' of the disclosure is written instead, so content
                                                        ' is not lost.
                                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strTempDisclosure), rDisclosure.Text, strTempDisclosure).ToString)

                                                    End If
                                                End If
                                            Case Else
                                                ' Other types, mostly plain text, are trimmed and
                                                ' passed through ReplaceSpecialCharacter before
                                                ' writing; a null cell writes nothing.
                                                textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtTable.Rows(lnTAGRows).Item(strMemberName)), "", dtTable.Rows(lnTAGRows).Item(strMemberName))).Trim))
                                        End Select


                                        textWriter.WriteEndElement()

                                        blnElementOpen = False
                                        ' Records the written fact by element, tag, context, table
                                        ' and company. The duplicate check above reads this
                                        ' record, so it must be added only after the element is
                                        ' closed.
                                        objDataRow = dtElementTaging.NewRow()
                                        objDataRow.Item("ElementName") = strCurrentElementName
                                        objDataRow.Item("TAGName") = "TAG" & lnTAG.ToString
                                        objDataRow.Item("ContextRefence") = strContextID
                                        objDataRow.Item("TableName") = strTableName
                                        objDataRow.Item("CompanyID") = intCompanyID

                                        dtElementTaging.Rows.Add(objDataRow)

                                    End If
                                End If

                            End If
                        Next
                    End If

                End If


            End If

        Next
' Normal exit, and also the return point from the error handler.
L0:
        Exit Sub

L1:

        ' This closes the fact element left open, if any, so that later writing stays balanced.
        If blnElementOpen Then
            textWriter.WriteEndElement()
        End If
        ' The message names the table and the error text; Resume L0 then clears the error and
        ' leaves the method, so the rest of this table is not written.
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)

        Resume L0

    End Sub

End Class
