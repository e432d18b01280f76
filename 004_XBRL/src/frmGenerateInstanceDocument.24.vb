' Turns one disclosure schedule table into XBRL fact elements on a shared XmlTextWriter. It
' selects the current company's rows for one financial year, report type and year detail, then
' treats each column as a candidate fact, matched to an element in the dtTaxonomy table by column
' name. For each fact it first calls CreateContextReferenceNew and then opens the element, so
' anything that call writes lands outside the fact. Each written fact takes the next id from the
' caller's lnTAG counter and is logged in dtElementTaging. It relies on form-level state: the
' cnDraleTix connection, dtTaxonomy, dtMandatory, the rDisclosure rich text box and the rounding
' and checkbox settings.
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one fact per qualifying column of each qualifying row of strTableName. lnTAG is ByRef
    ''' so ids keep counting across calls to this and other writers. strDecimals is used only for
    ''' monetary and shares facts. When strConitionElement names a column, rows where that column is
    ''' null or empty produce nothing.
    ''' </summary>
    Private Sub WriteScheduleDetailsOfImpairmentLossRecognisedOrReversed(ByVal strTableName As String, ByRef textWriter As Xml.XmlTextWriter,
                                                              ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String,
                                                              Optional ByVal intRowRef As Integer = 0, Optional strConitionElement As String = "")
        ' Any runtime error jumps to ErrorHandler, which ends the whole procedure, so the rows
        ' after a failing fact are not written.
        On Error GoTo ErrorHandler

        ' True only between WriteStartElement and WriteEndElement of a fact, so the error handler
        ' knows whether it must close a dangling element.
        Dim blnElementOpen As Boolean
        Dim dsClass As New DataSet
        Dim dtClass As New DataTable
        blnElementOpen = False

        ' Reopens the shared connection when it is closed or broken, so later calls reuse the open
        ' one.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The table name is bracket-quoted with any "]" doubled. FY and YearDetail go in as
        ' parameters, with Nothing sent as an empty string. The numeric company ID and report type
        ' are concatenated. Ordering by ID keeps facts in row order.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        Dim dacond As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dacond.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dacond.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' The DataTable is stored under the literal name "strTableName", not the variable's value,
        ' and the next line reads it back by that same literal.
        dacond.Fill(dsClass, "strTableName")
        dtClass = dsClass.Tables("strTableName")

        Dim dr As DataRow
        Dim strEleName As String
        Dim strELeLabel As String
        Dim strMemberName As String = ""
        Dim strELePrifix As String
        Dim isFactAdded As Boolean
        Dim intCount As Integer, intColCount As Integer
        Dim strIndividualAssetsOrCashGeneratingUnitsAxis As String = "IndividualAssetsOrCashGeneratingUnitsAxis"
        Dim strIndividualAssetsOrCashGeneratingUnitsAxisMember1 As String
        ' Indexing (0) of an empty Select result throws if the axis element is missing from the
        ' taxonomy, which sends control to the error handler before any fact is written.
        Dim strPrefixIndividualAssetsOrCashGeneratingUnitsAxis As String = dtTaxonomy.Select("ElementName='" & strIndividualAssetsOrCashGeneratingUnitsAxis & "'")(0)("Prefix")
        ' An empty prefix only shows the table name in a message box; processing continues with
        ' the empty prefix.
        If strPrefixIndividualAssetsOrCashGeneratingUnitsAxis = "" Then
            MsgBox(strTableName)
        End If

        Dim strClassesOfAssetsAxis As String = "ClassesOfAssetsAxis"
        Dim strPrefixContextRef As String
        Dim strPrimaryReportableSegmentsAxis As String = "PrimaryReportableSegmentsAxis"
        ' Each row can yield several facts, one per column that passes the checks below.
        For intCount = 0 To dtClass.Rows.Count - 1
            ' Reset per row so the context id built after each CreateContextReferenceNew call does
            ' not carry a value over from the previous row.
            strPrefixContextRef = ""
            ' Null axis cells become empty strings so they can be passed as plain strings to
            ' CreateContextReferenceNew.
            strIndividualAssetsOrCashGeneratingUnitsAxisMember1 = IIf(IsDBNull(dtClass.Rows(intCount)("IndividualAssetsOrCashGeneratingUnitsAxis")), "", dtClass.Rows(intCount)("IndividualAssetsOrCashGeneratingUnitsAxis"))
            Dim strClassesOfAssetsAxisMember1 As String = IIf(IsDBNull(dtClass.Rows(intCount)("ClassesOfAssetsAxis")), "", dtClass.Rows(intCount)("ClassesOfAssetsAxis"))
            Dim strPrimaryReportableSegmentsAxisMember1 As String = IIf(IsDBNull(dtClass.Rows(intCount)("MemberName")), "", dtClass.Rows(intCount)("MemberName"))


            ' The member name sent to the context routine has asterisks stripped and is trimmed,
            ' while the raw value still goes in as the segments axis member.
            strMemberName = strPrimaryReportableSegmentsAxisMember1
            strMemberName = strMemberName.Replace("*", "").Trim

            ' OrElse short-circuits, so the condition column is only read when one was named.
            If strConitionElement = "" OrElse IIf(IsDBNull(dtClass.Rows(intCount)(strConitionElement)), "", dtClass.Rows(intCount)(strConitionElement)) <> "" Then

                ' Every column, including key columns such as ID, is tried; columns whose name has
                ' no taxonomy element are dropped at the lookup below.
                For intColCount = 0 To dtClass.Columns.Count - 1
                    isFactAdded = False
                    strEleName = ""
                    strELeLabel = dtClass.Columns(intColCount).ColumnName
                    strELeLabel = strELeLabel.Replace("*", "").Trim

                    ' Period suffixes are stripped to get the element name. "-Opening" and
                    ' "-Closing" are 8 characters, "-Brought Forward" is 16 and "-Carried to
                    ' Balance Sheet" is 25. For example, "Revenue-Closing" (15 characters) gives
                    ' Substring(0, 7) = "Revenue".
                    If strELeLabel.EndsWith("-Opening") Then
                        strEleName = strELeLabel.Substring(0, strELeLabel.Length - 8)
                    ElseIf strELeLabel.EndsWith("-Closing") Then
                        strEleName = strELeLabel.Substring(0, strELeLabel.Length - 8)
                    ElseIf strELeLabel.EndsWith("-Brought Forward") Then
                        strEleName = strELeLabel.Substring(0, strELeLabel.Length - 16)
                    ElseIf strELeLabel.EndsWith("-Carried to Balance Sheet") Then
                        strEleName = strELeLabel.Substring(0, strELeLabel.Length - 25)
                    Else
                        strEleName = strELeLabel
                    End If
                    ' The empty Then branch skips opening-balance columns for the current year
                    ' when this is the first year of filing, so no prior-year fact is emitted.
                    If strELeLabel.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked Then
                    Else
                        ' A column with no matching taxonomy element is skipped silently.
                        If dtTaxonomy.Select("ElementName ='" & strEleName & "'").Length = 0 Then
                        Else
                            strELePrifix = dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("Prefix")
                            If strELePrifix = "" Then
                                MsgBox(strEleName)
                            End If

                            ' Abstract elements are headings only and never become facts.
                            If dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("Abstract").ToString.ToLower = "true" Then
                            Else
                                ' Elements listed in dtMandatory are written even when their cell
                                ' is empty or zero.
                                If dtMandatory.Select("ElementName='" & strEleName & "'").Length > 0 Then
                                    isFactAdded = True
                                End If
                                If isFactAdded = False Then
                                    ' Other elements need a non-empty cell. Numeric types also
                                    ' need a non-zero Val, so "0.00" or "abc" are skipped while
                                    ' "12.5" is kept. Non-numeric types only need non-empty text.
                                    If IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel)) <> "" Then
                                        Select Case dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", _
                                                 "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                If Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel))) <> 0 Then
                                                    isFactAdded = True
                                                End If
                                            Case Else
                                                isFactAdded = True
                                        End Select
                                    End If
                                End If
                                If isFactAdded = True Then
                                    ' Incremented before use, so ids run TAG1, TAG2 and so on
                                    ' across the whole document.
                                    lnTAG = lnTAG + 1
                                    Dim contextRefence As String = ""
                                    ' Duration facts use "D" plus the last four characters of
                                    ' strYearDetail. Instant facts use "I", with opening and
                                    ' brought-forward columns shifted to the year before: a year
                                    ' detail ending "2024" gives "I2023-" plus the prefix for
                                    ' Opening and "I2024-" for Closing. Any other period type
                                    ' leaves contextRefence empty.
                                    If dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("PeriodType") = "duration" Then
                                        CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strPrefixContextRef, textWriter, strMemberName, strPrefixIndividualAssetsOrCashGeneratingUnitsAxis, strIndividualAssetsOrCashGeneratingUnitsAxis, strIndividualAssetsOrCashGeneratingUnitsAxisMember1, strClassesOfAssetsAxis, strClassesOfAssetsAxisMember1, strPrimaryReportableSegmentsAxis, strPrimaryReportableSegmentsAxisMember1, "", "", False, "")
                                        contextRefence = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strPrefixContextRef
                                    ElseIf dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("PeriodType") = "instant" Then
                                        If strELeLabel.EndsWith("-Opening") Or strELeLabel.EndsWith("-Brought Forward") Then
                                            ' The four-character year string is coerced to a
                                            ' number by the subtraction; Val and ToString turn it
                                            ' back into text.
                                            CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strPrefixContextRef, textWriter, strMemberName, strPrefixIndividualAssetsOrCashGeneratingUnitsAxis, strIndividualAssetsOrCashGeneratingUnitsAxis, strIndividualAssetsOrCashGeneratingUnitsAxisMember1, strClassesOfAssetsAxis, strClassesOfAssetsAxisMember1, strPrimaryReportableSegmentsAxis, strPrimaryReportableSegmentsAxisMember1, "", "", False, "")
                                            contextRefence = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strPrefixContextRef
                                        Else
                                            CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strPrefixContextRef, textWriter, strMemberName, strPrefixIndividualAssetsOrCashGeneratingUnitsAxis, strIndividualAssetsOrCashGeneratingUnitsAxis, strIndividualAssetsOrCashGeneratingUnitsAxisMember1, strClassesOfAssetsAxis, strClassesOfAssetsAxisMember1, strPrimaryReportableSegmentsAxis, strPrimaryReportableSegmentsAxisMember1, "", "", False, "")
                                            contextRefence = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strPrefixContextRef
                                        End If
                                    End If
                                    ' The qualified name joins the taxonomy prefix and the
                                    ' suffix-stripped element name, so Opening and Closing columns
                                    ' write the same element under different contexts.
                                    textWriter.WriteStartElement(strELePrifix & ":" & strEleName)
                                    blnElementOpen = True
                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                    ' Sets the decimals attribute by data type: the caller's value
                                    ' for monetary and shares, 4 for percent, 2 for decimal and
                                    ' pure, and INF for per-share. Other types get no decimals
                                    ' attribute.
                                    Select Case dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("DataType")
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
                                    ' Omitted when the period type was neither duration nor
                                    ' instant.
                                    If contextRefence <> "" Then
                                        textWriter.WriteAttributeString("contextRef", contextRefence)
                                    End If
                                    ' Picks the unit and value text by data type. Monetary amounts
                                    ' are scaled by ConvertToActualAmount using the company's
                                    ' rounding level. Null numeric cells are written as 0.
                                    Select Case dtTaxonomy.Select("ElementName='" & strEleName & "'")(0)("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), 0, dtClass.Rows(intCount)(strELeLabel)))))
                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), 0, dtClass.Rows(intCount)(strELeLabel))))
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), 0, dtClass.Rows(intCount)(strELeLabel))))
                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            ' Percentages are divided by 100 and written with six
                                            ' decimals, a leading zero and no grouping: 12.5
                                            ' becomes "0.125000".
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), 0, dtClass.Rows(intCount)(strELeLabel))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            ' Pure values get the same divide-by-100 scaling and
                                            ' formatting as percentages.
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), 0, dtClass.Rows(intCount)(strELeLabel))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), 0, dtClass.Rows(intCount)(strELeLabel))))
                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                            ' Dates are written as yyyy-MM-dd. An empty cell
                                            ' leaves the element empty, which only happens for
                                            ' mandatory elements.
                                            If IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel)) <> "" Then
                                                textWriter.WriteString(CDate(CStr(dtClass.Rows(intCount)(strELeLabel))).ToString("yyyy-MM-dd"))
                                            End If
                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                            Dim strData As String
                                            ' After trimming and upper-casing, only TRUE, 1, YES
                                            ' or Y map to "true". Anything else, including an
                                            ' empty cell, becomes "false".
                                            Dim strCheckBoolean As String = UCase(CStr(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel))).Trim)
                                            If strCheckBoolean = "TRUE" OrElse strCheckBoolean = "1" OrElse strCheckBoolean = "YES" OrElse strCheckBoolean = "Y" Then
                                                strData = "true"
                                            Else
                                                strData = "false"
                                            End If
                                            textWriter.WriteString(strData)
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                            Dim webDocument As WebBrowser

                                            ' A value starting with "{\" is loaded as RTF and
                                            ' anything else as plain text. Conversion always reads
                                            ' rDisclosure.Rtf, so plain text is also converted
                                            ' through RTF. If the visible text is blank, the
                                            ' element is left empty.
                                            If IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel)).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel))
                                            End If
                                            If rDisclosure.Text.Trim <> "" Then
                                                Dim str As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                ' Fallback when the converter returns nothing:
                                                ' RTFtoHTML output is saved to a temp .htm file,
                                                ' loaded in a hidden WebBrowser and read back as
                                                ' DocumentText. DoEvents pumps messages until
                                                ' loading completes, and lnDisclosure advances so
                                                ' each fallback uses a new file name.
                                                If str = "" Then
                                                    Dim objRtf As New RTFtoHTML
                                                    webDocument = New WebBrowser

                                                    objRtf.rtf = rDisclosure.Rtf
                                                    System.IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRtf.html)
                                                    webDocument.Visible = False
                                                    webDocument.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                    While webDocument.ReadyState <> WebBrowserReadyState.Complete
                                                        Application.DoEvents()
                                                    End While
                                                    textWriter.WriteString(webDocument.DocumentText)
                                                    lnDisclosure += 1
                                                    webDocument.Stop()
                                                    webDocument.Dispose()
                                                Else
                                                    ' If cleaning leaves nothing, the plain text of the
                                                    ' disclosure is written instead. WriteString escapes
                                                    ' markup characters in either case.
                                                    str = CleanHtml(str, chkIncludeBorder.Checked)
                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(str), rDisclosure.Text, str).ToString)
                                                End If
                                            End If

                                        Case Else
                                            ' All remaining types, such as strings, are trimmed
                                            ' and passed through ReplaceSpecialCharacter before
                                            ' writing.
                                            textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtClass.Rows(intCount)(strELeLabel)), "", dtClass.Rows(intCount)(strELeLabel))).Trim))
                                    End Select
                                    textWriter.WriteEndElement()
                                    blnElementOpen = False
                                    ' Each written fact is logged with its element, tag id,
                                    ' context, table and company, so tag ids can later be matched
                                    ' back to their source.
                                    dr = dtElementTaging.NewRow
                                    dr("ElementName") = strEleName
                                    dr("TAGName") = "TAG" & lnTAG.ToString
                                    dr("ContextRefence") = contextRefence
                                    dr("TableName") = strTableName
                                    dr("CompanyID") = intCompanyID

                                    dtElementTaging.Rows.Add(dr)
                                End If
                            End If
                        End If
                    End If
                Next


            End If


        Next

' Normal completion ends here. The error path also resumes here, so the caller is never told the
' table failed.
ExitProcedure:
        Exit Sub
ErrorHandler:    ' Error-handling routine.
        ' The handler shows the raw error, then closes any half-written fact so the writer's
        ' element nesting stays balanced for the caller's later writes. It then names the failing
        ' table in a second message.
        MsgBox(Err.Description)
        If blnElementOpen Then textWriter.WriteEndElement()
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume ExitProcedure
    End Sub

End Class
