' Reads the rows of one borrowings schedule table for the current company, financial year, report
' type and a given year detail, and writes each qualifying cell as an XBRL fact into an
' XmlTextWriter that the caller has already opened. Each column name is stripped of a period
' suffix to find its element in dtTaxonomy, and dtMandatory plus per-element rules decide whether
' the cell becomes a fact. For each fact the method creates a context through
' CreateContextReferenceNew, writes decimals, unitRef and a formatted value by data type, and
' advances the caller's lnTAG counter. It also appends a row to dtElementTaging. dtTaxonomy,
' dtMandatory and dtElementTaging must be loaded before the call, while the database connection is
' opened on demand.
Imports System.Xml
Imports System.IO
Imports System.Data.SqlClient


Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form
#Region "TransactionalTableWriting"
    ''' <summary>
    ''' lnTAG is passed ByRef so fact ids keep counting across calls. strDecimals is the decimals
    ''' value for monetary and shares facts. The last four characters of strYearDetail give the
    ''' context year, and the whole value filters the rows.
    ''' </summary>
    Private Sub WriteScheduleDetailsOfBorrowings(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        ' Any runtime error jumps to ErrorHandle, which abandons the remaining rows and columns of
        ' this table but returns normally to the caller.
        On Error GoTo ErrorHandle
        Dim dsData As New DataSet
        Dim dtData As New DataTable
        ' Set while a fact's start tag is written but not yet closed, so the error handler can
        ' close it and keep the XML nested correctly.
        Dim blnElementOpen As Boolean = False
        Dim drElementTaging As DataRow
        Dim strIntervalDuration As String
        Dim ConextRef As String
        Dim strConextRef As String
        Dim strFieldName As String
        Dim strElementName As String
        Dim blnFlag As Boolean
        Dim i As Integer
        Dim CntRow As Integer
        Dim CntCol As Integer
        ' The shared connection is replaced by a new one from strRegConnectionString when it is
        ' closed or broken; an already open connection is reused as is.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' A table name cannot be a parameter, so it is bracket-quoted with any ']' doubled, while
        ' the filter values go in as parameters. Ordering by ID keeps the facts in the table's row
        ' order.
        DRALETIX.StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail Order by ID"
        Dim cmdData As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdData.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmdData.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        cmdData.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmdData.Parameters.AddWithValue("@YearDetail", strYearDetail)
        Dim daData As New SqlDataAdapter(cmdData)
        ' The DataTable is named with the literal text "strTableName", not the variable's value,
        ' and is read back under that same literal.
        daData.Fill(dsData, "strTableName")
        dtData = dsData.Tables("strTableName")
        Dim strColName As String
        Dim strColNameContext As String = ""
        Dim colCount As Integer
        Dim strNamespace As String
        Dim strRowName As String
        Dim ClassificationBasedOnTimePeriod As String = "ClassificationBasedOnTimePeriodAxis"
        Dim strClassificationBasedOnTimePeriod As String
        ' The prefix of the time-period axis is looked up once and passed to every context. If the
        ' taxonomy has no such element, indexing (0) fails and control goes to the error handler
        ' before any fact is written.
        Dim prefix1 As String = dtTaxonomy.Select("ElementName='" & ClassificationBasedOnTimePeriod & "'")(0)("Prefix")
        If prefix1 = "" Then
            MsgBox(strTableName)
        End If
        Dim ClassificationOfBorrowings As String = "ClassificationOfBorrowingsAxis"
        Dim SubclassificationOfBorrowings As String = "SubclassificationOfBorrowingsAxis"
        Dim strClassificationOfBorrowings, strSubclassificationOfBorrowings, StrBorrowedFrom As String
        For rowCount = 0 To dtData.Rows.Count - 1
            strColNameContext = ""
            ' DBNull axis values become empty strings so the string comparisons below do not fail.
            strClassificationBasedOnTimePeriod = IIf(IsDBNull(dtData.Rows(rowCount)("ClassificationBasedOnTimePeriodAxis")), "", dtData.Rows(rowCount)("ClassificationBasedOnTimePeriodAxis"))
            strClassificationOfBorrowings = IIf(IsDBNull(dtData.Rows(rowCount)("ClassificationOfBorrowingsAxis")), "", dtData.Rows(rowCount)("ClassificationOfBorrowingsAxis"))
            strSubclassificationOfBorrowings = IIf(IsDBNull(dtData.Rows(rowCount)("SubclassificationOfBorrowingsAxis")), "", dtData.Rows(rowCount)("SubclassificationOfBorrowingsAxis"))
            ' The subclassification member with asterisks removed serves as the row name passed to
            ' every context built for this row.
            strRowName = strSubclassificationOfBorrowings
            strRowName = strRowName.Replace("*", "").Trim
            'Check Codition
            If strConitionElement <> "" Then
                If IIf(IsDBNull(dtData.Rows(rowCount)(strConitionElement)), "", dtData.Rows(rowCount)(strConitionElement)) <> "" Then
                End If
            End If
            ' Rows classified as BorrowingsMember produce no facts at all; every other row has
            ' each of its columns examined.
            If strClassificationOfBorrowings <> "BorrowingsMember" Then
                For colCount = 0 To dtData.Columns.Count - 1
                    blnFlag = False
                    strElementName = ""
                    ' Asterisks and surrounding spaces are removed from the column name, and the
                    ' cleaned name is used both to derive the element and to read the cell.
                    strFieldName = dtData.Columns(colCount).ColumnName
                    strFieldName = strFieldName.Replace("*", "").Trim
                    ' The lengths 8, 8, 16 and 25 match the suffixes "-Opening", "-Closing",
                    ' "-Brought Forward" and "-Carried to Balance Sheet", so "Borrowings-Opening"
                    ' maps to the element "Borrowings". Unsuffixed names map to themselves.
                    If strFieldName.EndsWith("-Opening") Then
                        strElementName = strFieldName.Substring(0, strFieldName.Length - 8)
                    ElseIf strFieldName.EndsWith("-Closing") Then
                        strElementName = strFieldName.Substring(0, strFieldName.Length - 8)
                    ElseIf strFieldName.EndsWith("-Brought Forward") Then
                        strElementName = strFieldName.Substring(0, strFieldName.Length - 16)
                    ElseIf strFieldName.EndsWith("-Carried to Balance Sheet") Then
                        strElementName = strFieldName.Substring(0, strFieldName.Length - 25)
                    Else
                        strElementName = strFieldName
                    End If

                    ' When the first year of filing is checked, opening columns are not written
                    ' for the current financial year.
                    If (strFieldName.EndsWith("-Opening") And strYearDetail = DRALETIX.strFY And chkFirstYearOfFiling.Checked) Then
                        Continue For
                    End If
                    ' Columns with no element of that name in the taxonomy are not facts and are
                    ' passed over.
                    If dtTaxonomy.Select("ElementName ='" & strElementName & "'").Length = 0 Then
                        Continue For
                    End If

                    strNamespace = dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Prefix")
                    If strNamespace = "" Then
                        MsgBox(strElementName)
                    End If
                    ' Abstract elements carry no value, so they are never written.
                    If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Abstract").ToString.ToLower = "true" Then
                        Continue For
                    End If
                    ' Mandatory elements are written even when empty or zero. NatureOfSecurity
                    ' counts as mandatory only on SecuredBorrowingsMember rows.
                    If dtMandatory.Select("ElementName='" & strElementName & "'").Length > 0 Then
                        blnFlag = True
                        If strElementName = "NatureOfSecurity" And strSubclassificationOfBorrowings <> "SecuredBorrowingsMember" Then
                            blnFlag = False
                        End If
                    End If
                    ' A non-mandatory element is written only when its cell is non-empty. Numeric
                    ' types also need a non-zero value, except Borrowings, which is written even
                    ' at zero. Any other non-empty type is written, apart from the redeemed-bonds
                    ' particulars element.
                    If blnFlag = False Then
                        If IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName)) <> "" Then
                            Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                    If Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName))) <> 0 Then
                                        blnFlag = True
                                    End If
                                    If blnFlag = False And strElementName = "Borrowings" Then
                                        blnFlag = True
                                    End If
                                Case Else
                                    If strElementName = "ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue" Then
                                        blnFlag = False
                                    Else
                                        blnFlag = True
                                    End If
                            End Select
                        End If
                    End If
                    ' These four elements override every earlier decision, mandatory or not: they
                    ' are written only when the cell is non-empty. The default beginning date must
                    ' also parse as a date.
                    If strElementName = "OutstandingAmountOfContinuingDefaultPrincipal" OrElse strElementName = "OutstandingAmountOfContinuingDefaultInterest" OrElse strElementName = "TermsOfRepaymentOfLongTermLoansAndOtherLongTermLoans" OrElse strElementName = "BeginningDateOfContinuingDefaultForBorrowings" Then
                        If IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName)) <> "" Then
                            blnFlag = True
                        Else : blnFlag = False
                        End If
                        If strElementName = "BeginningDateOfContinuingDefaultForBorrowings" Then
                            If IsDate(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName))) Then
                                blnFlag = True
                            Else
                                blnFlag = False
                            End If
                        End If
                    End If
                    If blnFlag Then
                        lnTAG = lnTAG + 1
                        strConextRef = ""
                        ' Duration facts use the year taken from strYearDetail. For example, a
                        ' year detail ending in 2024 gives a context id of "D2024-" followed by
                        ' strColNameContext. If PeriodType is neither duration nor instant, no
                        ' context is created and the contextRef attribute is left out.
                        If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                            CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strColNameContext, textWriter, strRowName, prefix1, ClassificationBasedOnTimePeriod, strClassificationBasedOnTimePeriod, ClassificationOfBorrowings, strClassificationOfBorrowings, SubclassificationOfBorrowings, strSubclassificationOfBorrowings, "", "", False, "")
                            strConextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strColNameContext
                        ElseIf dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                            ' Opening and brought-forward values are instants at the end of the
                            ' previous year. "2024" minus 1 converts implicitly to 2023, giving
                            ' "I2023-…", while closing and other instants use "I2024-…".
                            If strFieldName.EndsWith("-Opening") Or strFieldName.EndsWith("-Brought Forward") Then
                                CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strColNameContext, textWriter, strRowName, prefix1, ClassificationBasedOnTimePeriod, strClassificationBasedOnTimePeriod, ClassificationOfBorrowings, strClassificationOfBorrowings, SubclassificationOfBorrowings, strSubclassificationOfBorrowings, "", "", False, "")
                                strConextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strColNameContext
                            Else
                                CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strColNameContext, textWriter, strRowName, prefix1, ClassificationBasedOnTimePeriod, strClassificationBasedOnTimePeriod, ClassificationOfBorrowings, strClassificationOfBorrowings, SubclassificationOfBorrowings, strSubclassificationOfBorrowings, "", "", False, "")
                                strConextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strColNameContext
                            End If
                        End If
                        ' The element is written with its taxonomy prefix. lnTAG grows once per
                        ' fact, so each id "TAGn" is distinct within the run.
                        textWriter.WriteStartElement(strNamespace & ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                        ' Monetary and shares facts use the caller's decimals, percent uses 4,
                        ' decimal and pure use 2, and per-share uses INF. Other types get no
                        ' decimals attribute.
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
                        If strConextRef <> "" Then
                            textWriter.WriteAttributeString("contextRef", strConextRef)
                        End If
                        ' Monetary values are rescaled by ConvertToActualAmount using the
                        ' company's rounding level. Percent and pure values are divided by 100 and
                        ' written with six decimals, a leading zero and no grouping, so 12.5
                        ' becomes 0.125000.
                        Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), 0, dtData.Rows(rowCount)(strFieldName)))))
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), 0, dtData.Rows(rowCount)(strFieldName))))
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), 0, dtData.Rows(rowCount)(strFieldName))))
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), 0, dtData.Rows(rowCount)(strFieldName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                            Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), 0, dtData.Rows(rowCount)(strFieldName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), 0, dtData.Rows(rowCount)(strFieldName))))
                            ' Dates are written as yyyy-MM-dd. An empty date cell leaves the
                            ' element empty.
                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                If IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName)) <> "" Then
                                    textWriter.WriteString(CDate(CStr(dtData.Rows(rowCount)(strFieldName))).ToString("yyyy-MM-dd"))

                                End If
                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                Dim strBoolean As String
                                ' After trimming and upper-casing, only TRUE, 1, YES and Y become
                                ' true. Anything else, including an empty cell, is written as
                                ' false.
                                strBoolean = UCase(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName)).Trim)
                                If strBoolean = "TRUE" OrElse strBoolean = "1" OrElse strBoolean = "YES" OrElse strBoolean = "Y" Then
                                    strBoolean = "true"
                                Else
                                    strBoolean = "false"
                                End If
                                textWriter.WriteString(strBoolean)
                            ' Text blocks starting with "{\" are loaded into rDisclosure as RTF,
                            ' and other text is loaded as plain text. Either way, rDisclosure.Rtf
                            ' then feeds the HTML conversion, and WriteString escapes the markup
                            ' inside the fact.
                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                Dim bwebHeader As New WebBrowser
                                If IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName)).ToString.StartsWith("{\") Then
                                    rDisclosure.Rtf = IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName))
                                Else : rDisclosure.Text = IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName))
                                End If
                                If rDisclosure.Text.Trim <> "" Then
                                    Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                    ' When the primary conversion returns nothing, RTFtoHTML
                                    ' writes a temporary .htm file named after lnDisclosure. The
                                    ' file is loaded into a hidden WebBrowser and messages are
                                    ' pumped until loading completes, then the browser's
                                    ' DocumentText is written.
                                    If strHTML = "" Then
                                        Dim ObjRtfToHTML As New RTFtoHTML
                                        ObjRtfToHTML.rtf = rDisclosure.Rtf
                                        File.WriteAllText(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm", ObjRtfToHTML.html)
                                        bwebHeader.Visible = False
                                        bwebHeader.Navigate(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                        While bwebHeader.ReadyState <> WebBrowserReadyState.Complete
                                            Application.DoEvents()
                                        End While
                                        textWriter.WriteString(bwebHeader.DocumentText)
                                        ' The counter moves on so the next fallback disclosure
                                        ' writes to a new temporary file name.
                                        lnDisclosure = lnDisclosure + 1
                                        bwebHeader.Stop()
                                        bwebHeader.Dispose()
                                    Else
                                        ' If cleaning leaves nothing, the plain disclosure text is
                                        ' written instead, so a non-blank disclosure never
                                        ' produces an empty fact.
                                        strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                    End If
                                End If
                                bwebHeader.Dispose()
                            Case Else
                                ' Every other type is written as trimmed text passed through
                                ' ReplaceSpecialCharacter; an empty cell gives an empty element.
                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtData.Rows(rowCount)(strFieldName)), "", dtData.Rows(rowCount)(strFieldName)).Trim))
                        End Select
                        ' The flag is cleared right after the end tag so the error handler never
                        ' closes an element this method did not open.
                        textWriter.WriteEndElement()
                        blnElementOpen = False
                        ' Each written fact is logged with its element, tag id, context id, table
                        ' and company, so the tag can be traced back to its source table and
                        ' context.
                        drElementTaging = dtElementTaging.NewRow
                        drElementTaging("ElementName") = strElementName
                        drElementTaging("TAGName") = "TAG" & lnTAG.ToString
                        drElementTaging("ContextRefence") = strConextRef
                        drElementTaging("TableName") = strTableName
                        drElementTaging("CompanyID") = intCompanyID

                        dtElementTaging.Rows.Add(drElementTaging)
                    End If
                Next
            End If
        Next
' Normal completion and the error path both leave through here.
ExitHandle:
        Exit Sub
ErrorHandle:
        ' The raw error is shown first, and then any half-written fact is closed. Resume clears
        ' the error and exits, while lnTAG keeps the increments already made and facts written
        ' before the error stay in the document.
        MsgBox(Err.Description)
        If blnElementOpen Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume ExitHandle
    End Sub
#End Region

End Class
