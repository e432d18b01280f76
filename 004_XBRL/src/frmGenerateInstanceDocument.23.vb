' Reads one schedule table's rows for the current company, financial year, report type and year
' detail, and writes each qualifying cell as an XBRL fact into the supplied XmlTextWriter. Each
' column name is mapped to a taxonomy element in dtTaxonomy once any period suffix is stripped.
' Each row's subclassification value and member name go to CreateContextReferenceNew to build a
' dimensional context, and the matching contextRef string is assembled here from the same prefix,
' year and strActCurPrev. Every fact gets an id from the shared lnTAG counter and is logged in
' dtElementTaging. Runtime errors are reported in message boxes and end the sub.
Imports XBRL.DRALETIX
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports System.IO
Imports xbrlre
Imports System.Data.SqlClient

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one fact per non-abstract taxonomy column of each selected row. lnTAG is passed
    ''' ByRef, so numbering continues across calls that share it. When strConitionElement names a
    ''' column, rows where that column is null or empty are skipped entirely.
    ''' </summary>
    Private Sub WriteScheduleDetailsOfRawMaterialsSparePartsAndComponentsConsumed(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional intRowRef As Integer = 0, Optional strConitionElement As String = "")
        ' Any runtime error jumps to Errproc, and the rows and columns after the failing cell are
        ' not written.
        On Error GoTo Errproc
        Dim dsTable As New DataSet
        Dim dtSchedule As New DataTable
        Dim dr As DataRow


        Dim strElementToSearch As String
        Dim strElement As String
        Dim strElementName As String

        Dim strContextRef As String
        Dim strMemberName As String
        Dim blnElementOpen As Boolean = False

        Dim blnCheckMandatory As Boolean
        Dim strDataType As Object

        lblStatus2.Text = ""

        Dim strDimensionElementName As String = "DetailsOfRawMaterialsSparePartsAndComponentsConsumedAxis"
        Dim strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis As String
        ' Select(...)(0) raises an error when the axis element is absent from dtTaxonomy, which
        ' sends control to Errproc before anything is written. An empty prefix only shows the
        ' table name and carries on.
        Dim strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxisPrefix As String = dtTaxonomy.Select("ElementName='" & strDimensionElementName & "'")(0).Item("Prefix")
        If strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxisPrefix = "" Then MsgBox(strTableName)

        Dim strDimensionMemberName As String = "SubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis"


        ' The shared connection is reopened with the registered connection string when it is
        ' closed or broken. Other states are used as they are.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The table name is bracket-quoted with any "]" doubled. FY and YearDetail are bound as
        ' parameters, while company ID and report type are numeric values concatenated into the
        ' text. Ordering by ID fixes the order in which facts are written.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail" & " Order by ID"
        Dim daTable As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daTable.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daTable.SelectCommand.Parameters.AddWithValue("@YearDetail", strYearDetail)

        ' The DataSet table is named with the literal text "strTableName", not the variable's
        ' value. The next line reads it back under that same literal.
        daTable.Fill(dsTable, "strTableName")
        dtSchedule = dsTable.Tables("strTableName")
        Dim strRowref As String
        Dim strActCurPrev As String = ""
        Dim intRow As Integer
        Dim intCol As Integer

        For intRow = 0 To dtSchedule.Rows.Count - 1
            ' Reset for each row before it is passed to CreateContextReferenceNew and appended to
            ' the contextRef string.
            strActCurPrev = ""
            strMemberName = IIf(IsDBNull(dtSchedule.Rows(intRow).Item("MemberName")) = True, "", dtSchedule.Rows(intRow).Item("MemberName"))

            strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis = IIf(IsDBNull(dtSchedule.Rows(intRow).Item("SubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis")) = True, "", dtSchedule.Rows(intRow).Item("SubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis"))

            ' The subclassification value, with asterisks removed and trimmed, is the element name
            ' used for this row's dimensional context.
            strElementName = strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis
            strElementName = strElementName.Replace("*", "").Trim

            ' OrElse skips the condition-column lookup when no condition column is given, so every
            ' row qualifies in that case.
            If strConitionElement = "" OrElse IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strConitionElement)) = True, "", dtSchedule.Rows(intRow).Item(strConitionElement)) <> "" Then

                For intCol = 0 To dtSchedule.Columns.Count - 1

                    blnCheckMandatory = False
                    strElementToSearch = ""
                    strElement = dtSchedule.Columns(intCol).ColumnName
                    ' Asterisks are stripped from column names before the suffix checks and the
                    ' taxonomy lookup.
                    strElement = strElement.Replace("*", "").Trim

                    ' The suffix length is cut off to get the taxonomy element: "-Opening" and
                    ' "-Closing" are 8 characters, "-Brought Forward" is 16, and "-Carried to
                    ' Balance Sheet" is 25. For example, "RawMaterialsConsumed-Opening" becomes
                    ' "RawMaterialsConsumed".
                    If strElement.EndsWith("-Opening") = True Then
                        strElementToSearch = strElement.Substring(0, strElement.Length - 8)
                    ElseIf strElement.EndsWith("-Closing") = True Then
                        strElementToSearch = strElement.Substring(0, strElement.Length - 8)
                    ElseIf strElement.EndsWith("-Brought Forward") = True Then
                        strElementToSearch = strElement.Substring(0, strElement.Length - 16)
                    ElseIf strElement.EndsWith("-Carried to Balance Sheet") = True Then
                        strElementToSearch = strElement.Substring(0, strElement.Length - 25)
                    Else
                        strElementToSearch = strElement
                    End If

                    ' On a first-year filing, opening balances for the current financial year are
                    ' not written. This applies when strYearDetail equals strFY.
                    If strElement.EndsWith("-Opening") = True And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True Then GoTo NextColumn

                    ' Columns that do not match any taxonomy element, such as ID or CompanyID
                    ' unless the taxonomy defines them, are skipped without a message.
                    If dtTaxonomy.Select("ElementName ='" & strElementToSearch & "'").Length <> 0 Then
                        strRowref = dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("Prefix")
                        If strRowref = "" Then MsgBox(strElementToSearch)
                        ' Abstract elements carry no values and are never written as facts.
                        If dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("Abstract").ToString.ToLower = "true" Then
                            GoTo NextColumn
                        End If

                        ' Mandatory elements are written even when the cell is empty or zero.
                        If dtMandatory.Select("ElementName='" & strElementToSearch & "'").Length > 0 Then blnCheckMandatory = True


                        ' A non-mandatory numeric cell is written only when Val gives a non-zero
                        ' value. Any other type is written when its text is non-empty.
                        If blnCheckMandatory = False AndAlso IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement)).ToString <> "" Then
                            strDataType = dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("DataType")

                            ' Numeric types are tested with Val. For example, "0" or " 0.00" gives
                            ' 0 and the fact is skipped, while "15" is written.
                            If strDataType = "xbrli:monetaryItemType" Or strDataType = "xbrli:monetaryitemtype" Or strDataType = "num:perShareItemType" Or strDataType = "num:pershareitemtype" Or strDataType = "xbrli:sharesItemType" Or strDataType = "xbrli:sharesitemtype" Or strDataType = "num:percentItemType" Or strDataType = "num:percentitemtype" Or strDataType = "xbrli:decimalItemType" Or strDataType = "xbrli:decimalitemtype" Or strDataType = "pure" Or strDataType = "xbrli:pureItemType" Or strDataType = "xbrli:pureitemtype" Then
                                If Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement))) <> 0 Then
                                    blnCheckMandatory = True
                                End If
                            Else
                                blnCheckMandatory = True
                            End If
                        End If
                        ' For these five FY12 tables, every non-abstract taxonomy column is
                        ' written whatever its value.
                        Select Case strTableName
                            Case "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", "NotesAdditionalInformationDetailsOfWorkInProgressFY12", "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12"
                                blnCheckMandatory = True
                        End Select


                        If blnCheckMandatory = True Then

                            ' The counter is incremented before use. If lnTAG arrives as 40, this
                            ' fact's id is "TAG41".
                            lnTAG += 1
                            strContextRef = ""
                            ' A duration context uses "D" plus the last four characters of
                            ' strYearDetail. A value ending in "2023" gives "D2023-" followed by
                            ' strActCurPrev. If PeriodType is neither duration nor instant, no
                            ' context is created and contextRef is omitted.
                            If dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("PeriodType") = "duration" Then

                                CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strActCurPrev, textWriter, strElementName, strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxisPrefix, strDimensionElementName, strMemberName, strDimensionMemberName, strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis, "", "", "", "", False, "")

                                strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strActCurPrev
                            ElseIf dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("PeriodType") = "instant" Then
                                ' Opening and brought-forward balances are instants at the
                                ' previous year. "2023" minus 1 gives "I2022-…", while closing and
                                ' other instants use "I2023-…".
                                If strElement.EndsWith("-Opening") = True Or strElement.EndsWith("-Brought Forward") = True Then

                                    CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strActCurPrev, textWriter, strElementName, strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxisPrefix, strDimensionElementName, strMemberName, strDimensionMemberName, strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis, "", "", "", "", False, "")
                                    strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strActCurPrev
                                Else
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strActCurPrev, textWriter, strElementName, strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxisPrefix, strDimensionElementName, strMemberName, strDimensionMemberName, strSubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis, "", "", "", "", False, "")
                                    strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strActCurPrev
                                End If
                            End If

                            ' blnElementOpen lets the error handler close this element if writing
                            ' its content fails.
                            textWriter.WriteStartElement(strRowref & ":" & strElementToSearch)
                            blnElementOpen = True
                            lblStatus2.Text = "Writing Taxonomy Element : " & strElementToSearch
                            ' DoEvents lets the status label repaint during a long export.
                            Application.DoEvents()
                            textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                            strDataType = dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("DataType")
                            ' The decimals attribute depends on the type: strDecimals for monetary
                            ' and shares, 4 for percent, 2 for decimal and pure, and INF for
                            ' per-share. Other types get no decimals attribute.
                            If strDataType = "xbrli:monetaryItemType" Or strDataType = "xbrli:monetaryitemtype" Then
                                textWriter.WriteAttributeString("decimals", strDecimals)

                            ElseIf strDataType = "num:percentItemType" Or strDataType = "num:percentitemtype" Then
                                textWriter.WriteAttributeString("decimals", "4")

                            ElseIf strDataType = "xbrli:decimalItemType" Or strDataType = "xbrli:decimalitemtype" Or strDataType = "xbrli:pureItemType" Or strDataType = "xbrli:pureitemtype" Then
                                textWriter.WriteAttributeString("decimals", "2")
                            ElseIf strDataType = "num:perShareItemType" Or strDataType = "num:pershareitemtype" Then
                                textWriter.WriteAttributeString("decimals", "INF")
                            ElseIf strDataType = "xbrli:sharesItemType" Or strDataType = "xbrli:sharesitemtype" Then
                                textWriter.WriteAttributeString("decimals", strDecimals)
                            End If

                            ' An empty context reference is possible only when PeriodType matched
                            ' neither branch, and then the attribute is left out.
                            If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)
                            strDataType = dtTaxonomy.Select("ElementName='" & strElementToSearch & "'")(0).Item("DataType")
                            If strDataType = "xbrli:monetaryItemType" Or strDataType = "xbrli:monetaryitemtype" Then
                                textWriter.WriteAttributeString("unitRef", "INR")
                                ' Monetary values are scaled by ConvertToActualAmount using the
                                ' company's level of rounding. A null cell is treated as 0.
                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, 0, dtSchedule.Rows(intRow).Item(strElement)))))
                            ElseIf strDataType = "xbrli:decimalItemType" Or strDataType = "xbrli:decimalitemtype" Then
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, 0, dtSchedule.Rows(intRow).Item(strElement))))
                            ElseIf strDataType = "num:perShareItemType" Or strDataType = "num:pershareitemtype" Then
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, 0, dtSchedule.Rows(intRow).Item(strElement))))
                            ElseIf strDataType = "num:percentItemType" Or strDataType = "num:percentitemtype" Then
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                ' The stored percentage is divided by 100 and formatted to six
                                ' places, with a leading digit and no grouping or parentheses. For
                                ' example, 12.5 becomes "0.125000".
                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, 0, dtSchedule.Rows(intRow).Item(strElement))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                            ElseIf strDataType = "xbrli:pureItemType" Or strDataType = "xbrli:pureitemtype" Then
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                ' Pure values get the same divide-by-100 formatting as
                                ' percentages.
                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, 0, dtSchedule.Rows(intRow).Item(strElement))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                            ElseIf strDataType = "xbrli:sharesItemType" Or strDataType = "xbrli:sharesitemtype" Then
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, 0, dtSchedule.Rows(intRow).Item(strElement))))
                            ElseIf strDataType = "xbrli:dateItemType" Or strDataType = "xbrli:dateitemtype" Then
                                ' Dates are written as yyyy-MM-dd. An empty cell leaves the
                                ' element with no content.
                                If IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement)) <> "" Then
                                    textWriter.WriteString(CDate(CStr(dtSchedule.Rows(intRow).Item(strElement))).ToString("yyyy-MM-dd"))
                                End If

                            ElseIf strDataType = "xbrli:booleanItemType" OrElse strDataType = "xbrli:booleanitemtype" Then
                                Dim strFlag As String
                                ' The trimmed, upper-cased value maps TRUE, 1, YES or Y to "true".
                                ' Anything else, including an empty cell, maps to "false".
                                Dim strData As String = UCase(CStr(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement))).Trim)
                                If strData = "TRUE" OrElse strData = "1" OrElse strData = "YES" OrElse strData = "Y" Then
                                    strFlag = "true"
                                Else
                                    strFlag = "false"
                                End If
                                textWriter.WriteString(strFlag)
                            ElseIf strDataType = "nonnum:textBlockItemType" OrElse strDataType = "nonnum:textblockitemtype" Then
                                Dim wbTemp As New System.Windows.Forms.WebBrowser
                                ' Text starting with "{\" is loaded as RTF and anything else as
                                ' plain text. Either way, rDisclosure.Rtf then holds RTF for the
                                ' HTML conversion.
                                If IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement)).ToString.StartsWith("{\") Then
                                    rDisclosure.Rtf = IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement))
                                Else
                                    rDisclosure.Text = IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement))
                                End If

                                ' An empty disclosure leaves the element with no content.
                                If rDisclosure.Text.Trim <> "" Then
                                    ' When ConvertToHTMLFile returns nothing, the fallback
                                    ' converts with RTFtoHTML. It saves the HTML to a temp file
                                    ' named with lnDisclosure, loads that file in a hidden
                                    ' WebBrowser and writes its DocumentText. lnDisclosure is then
                                    ' incremented so the next fallback writes to a new file.
                                    Dim strText As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                    If strText = "" Then
                                        Dim objRTFtoHTML As New RTFtoHTML
                                        objRTFtoHTML.rtf = rDisclosure.Rtf
                                        File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", (objRTFtoHTML.html))
                                        wbTemp.Visible = False
                                        wbTemp.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                        ' The wait loop blocks this sub while still pumping UI
                                        ' messages until the page has finished loading.
                                        While wbTemp.ReadyState <> WebBrowserReadyState.Complete
                                            Application.DoEvents()
                                        End While
                                        textWriter.WriteString(wbTemp.DocumentText)
                                        lnDisclosure += 1
                                        wbTemp.Stop()
                                        wbTemp.Dispose()
                                    Else
                                        ' CleanHtml post-processes the converted HTML. If the
                                        ' result is empty, the plain disclosure text is written
                                        ' instead.
                                        strText = CleanHtml(strText, chkIncludeBorder.Checked)
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strText), rDisclosure.Text, strText).ToString())
                                    End If
                                End If
                                ' Reached on every text-block path, so the browser is disposed
                                ' even when the fallback was not used.
                                wbTemp.Dispose()
                            Else
                                ' Every other type is written as trimmed text passed through
                                ' ReplaceSpecialCharacter.
                                textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtSchedule.Rows(intRow).Item(strElement)) = True, "", dtSchedule.Rows(intRow).Item(strElement))).Trim))
                            End If
                            textWriter.WriteEndElement()
                            blnElementOpen = False

                            ' Each written fact is recorded with its element, tag id, context,
                            ' table and company.
                            dr = dtElementTaging.NewRow
                            dr("ElementName") = strElementToSearch
                            dr("TAGName") = "TAG" & lnTAG.ToString
                            dr("ContextRefence") = strContextRef
                            dr("TableName") = strTableName
                            dr("CompanyID") = intCompanyID
                            dtElementTaging.Rows.Add(dr)
                        End If
                    End If
' Target of the skip jumps for opening balances, unmatched columns and abstract elements.
NextColumn:
                Next
            End If
        Next

Exitproc:
        Exit Sub
' The handler shows the error, closes any element left open so the XML nesting stays balanced, and
' shows a second message naming the table. Resume Exitproc then clears the error and leaves the
' sub without writing the remaining cells.
Errproc:
        MsgBox(Err.Description)
        If blnElementOpen = True Then textWriter.WriteEndElement()

        MsgBox("There is some problem in writing the " & strTableName & vbCrLf &
        "Error : " & Err.Description, MsgBoxStyle.Information)

        Resume Exitproc
    End Sub


End Class
