' Writes the XBRL facts for a producing-properties schedule into an instance document that the
' caller is already writing. The method reads the schedule's rows for the current company,
' financial year, report type and year detail. For each member row that has a non-zero opening or
' closing amount, it maps every column to a taxonomy element and writes one fact. Each fact gets a
' context built by CreateContextReferenceNew on the DetailsOfProducingPropertiesAxis dimension,
' and each is logged in dtElementTaging. The caller's lnTAG counter, the shared connection, the
' taxonomy table and lnDisclosure are all read or advanced along the way.
Imports System.Math
Imports System.IO

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one fact per qualifying cell of strTableName. lnTAG is ByRef, so the tag numbers
    ''' carry on from earlier schedules written with the same counter. intRowRef is not used in this
    ''' body.
    ''' </summary>
    Private Sub WriteScheduleDetailsOfProducingProperties(ByVal strTableName As String, ByRef textWriter As System.Xml.XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, _
                                    ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        ' Any runtime error jumps to ErrLine. The facts already written stay in the document, and
        ' the remaining rows and columns are not written.
        On Error GoTo ErrLine
        Dim HTML As String
        Dim ds As New DataSet
        Dim dt As New DataTable
        lblStatus2.Text = ""
        Dim blnStartElement As Boolean = False
        'Open database
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The table name, company ID and report type are joined into the SQL text, while FY and
        ' YearDetail are bound as parameters. The carrying-amount member row is excluded, and
        ' ordering by ID writes facts in row order.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString _
        & " And YearDetail = @YearDetail And MemberName <> 'CarryingAmountOfProducingPropertiesMember' " _
        & " Order by ID"
        Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' If() sends an empty string instead of Nothing when strFY or strYearDetail is unset.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        da.Fill(ds, "strTableName")
        dt = ds.Tables("strTableName")
        Dim dRow As DataRow

        Dim strTagContextRef As String
        Dim strElementName As String
        Dim strMemberName As String
        Dim strTaxonomyElement As String = ""
        Dim strPrefix As String
        Dim strDimension As String = "DetailsOfProducingPropertiesAxis"
        ' The axis prefix is looked up once per call. If the axis is missing from dtTaxonomy,
        ' indexing (0) raises an error and control goes to ErrLine before anything is written.
        Dim strDimensionPrefix As String = dtTaxonomy.Select("ElementName='DetailsOfProducingPropertiesAxis'")(0)("Prefix")
        ' An empty prefix only raises a message box; processing continues with the empty prefix.
        If strDimensionPrefix = "" Then MsgBox(strTableName)
        Dim strContextRef As String
        strContextRef = ""
        For LabelIndex As Integer = 0 To dt.Rows.Count - 1
            ' The context suffix is cleared for each row before it goes to
            ' CreateContextReferenceNew and into the fact's contextRef.
            strContextRef = ""
            ' Only rows whose member name ends in "Member" produce facts. Asterisks are stripped
            ' from the name before it is used as the member.
            If dt.Rows(LabelIndex)("MemberName").EndsWith("Member") Then
                strMemberName = dt.Rows(LabelIndex)("MemberName")
                strMemberName = strMemberName.Replace("*", "").Trim
                If strConitionElement <> "" Then
                    If IIf(IsDBNull(dt.Rows(LabelIndex)(strConitionElement)), "", dt.Rows(LabelIndex)(strConitionElement)) <> "" Then
                    End If
                End If
                ' A row is skipped entirely when both its opening and closing values are null,
                ' zero or non-numeric, since Val gives 0 for those.
                If Val(IIf(IsDBNull(dt.Rows(LabelIndex)("ProducingProperties-Opening")), 0, dt.Rows(LabelIndex)("ProducingProperties-Opening"))) <> 0 _
                      Or Val(IIf(IsDBNull(dt.Rows(LabelIndex)("ProducingProperties-Closing")), 0, dt.Rows(LabelIndex)("ProducingProperties-Closing"))) <> 0 Then


                    For ColumnIndex As Integer = 0 To dt.Columns.Count - 1
                        strTaxonomyElement = ""
                        strElementName = dt.Columns(ColumnIndex).ColumnName
                        strElementName = strElementName.Replace("*", "").Trim
                        ' For the previous year's detail, closing columns are not written.
                        If Not (strElementName.EndsWith("-Closing") And strYearDetail = strPreviousYear) Then
                            If strElementName.EndsWith("-Opening") Then
                                ' The suffix lengths are stripped from the column name: "-Opening"
                                ' and "-Closing" are 8 characters, "-Brought Forward" is 16 and
                                ' "-Carried to Balance Sheet" is 25. For example,
                                ' "ProducingProperties-Opening" maps to "ProducingProperties".
                                strTaxonomyElement = strElementName.Substring(0, strElementName.Length - 8)
                            ElseIf strElementName.EndsWith("-Closing") Then
                                strTaxonomyElement = strElementName.Substring(0, strElementName.Length - 8)
                            ElseIf strElementName.EndsWith("-Brought Forward") Then
                                strTaxonomyElement = strElementName.Substring(0, strElementName.Length - 16)
                            ElseIf strElementName.EndsWith("-Carried to Balance Sheet") Then
                                strTaxonomyElement = strElementName.Substring(0, strElementName.Length - 25)
                            Else
                                strTaxonomyElement = strElementName
                            End If
                            ' When the first-year-of-filing box is checked, opening columns for
                            ' the current year are not tagged.
                            If Not (strElementName.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True) Then

                                ' A column with no taxonomy match writes nothing and does not
                                ' advance lnTAG.
                                If dtTaxonomy.Select("ElementName ='" & strTaxonomyElement & "'").Length <> 0 Then
                                    Dim drTaxonomy As DataRow() = dtTaxonomy.Select("ElementName='" & strTaxonomyElement & "'")
                                    strPrefix = drTaxonomy(0)("Prefix")
                                    If strPrefix = "" Then MsgBox(strTaxonomyElement)
                                    '================================================================================
                                    ' If the element is abstract then it should not be tagged
                                    '================================================================================
                                    If drTaxonomy(0)("Abstract").ToString.ToLower = "true" Then Continue For
                                    '================================================================================
                                    ' Set lnTAG and generate context ref
                                    '================================================================================

                                    If dtMandatory.Select("ElementName='" & strTaxonomyElement & "'").Length <> 0 Then
                                    End If
                                    ' The counter advances only after the abstract check, so
                                    ' skipped elements use no tag number.
                                    lnTAG = lnTAG + 1
                                    strTagContextRef = ""
                                    ' Duration facts take the year from the last four characters
                                    ' of strYearDetail. For example, a detail ending "2023" gives
                                    ' "D2023-" followed by the suffix.
                                    If drTaxonomy(0)("PeriodType") = "duration" Then
                                        CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strContextRef, textWriter,
                                                               strMemberName, strDimensionPrefix, strDimension, strMemberName, "", "", "", "", "", "", False, "")
                                        strTagContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strContextRef
                                    ElseIf drTaxonomy(0)("PeriodType") = "instant" Then

                                        ' Opening and brought-forward values are instants at the
                                        ' end of the prior year. "2023" minus 1 gives "I2022-"
                                        ' followed by the suffix, while other instant columns give
                                        ' "I2023-".
                                        If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then

                                            CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strContextRef, textWriter,
                                                                  strMemberName, strDimensionPrefix, strDimension, strMemberName, "", "", "", "", "", "", False, "")
                                            strTagContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strContextRef
                                        Else
                                            CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strContextRef, textWriter,
                                                                  strMemberName, strDimensionPrefix, strDimension, strMemberName, "", "", "", "", "", "", False, "")
                                            strTagContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strContextRef
                                        End If
                                    End If
                                    ' The flag tells the error handler that an element is open and
                                    ' must be closed.
                                    textWriter.WriteStartElement(strPrefix & ":" & strTaxonomyElement)
                                    blnStartElement = True
                                    lblStatus2.Text = "Writing Taxonomy Element : " & strTaxonomyElement
                                    ' DoEvents lets the status label repaint during a long write.
                                    Application.DoEvents()
                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                    'Check type of value and write decimal or not
                                    Select Case dtTaxonomy.Select("ElementName='" & strTaxonomyElement & "'")(0)("DataType")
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
                                    ' If PeriodType is neither duration nor instant, no context
                                    ' was built and the contextRef attribute is left out.
                                    If strTagContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strTagContextRef)
                                    Select Case dtTaxonomy.Select("ElementName='" & strTaxonomyElement & "'")(0)("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            ' Monetary amounts are scaled by the company's
                                            ' rounding level through ConvertToActualAmount, and a
                                            ' null value becomes 0.
                                            textWriter.WriteString(ConvertToActualAmount(DRALETIX.strCompanyLevelsOfRounding, Val(Microsoft.VisualBasic.IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), 0, dt.Rows(LabelIndex)(strElementName)))))

                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), 0, dt.Rows(LabelIndex)(strElementName))))

                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), 0, dt.Rows(LabelIndex)(strElementName))))

                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            ' Percent and pure values are divided by 100 and
                                            ' printed with six decimals, a leading zero and no
                                            ' grouping. For example, 12.5 becomes 0.125000.
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), 0, dt.Rows(LabelIndex)(strElementName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), 0, dt.Rows(LabelIndex)(strElementName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), 0, dt.Rows(LabelIndex)(strElementName))))
                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                            ' An empty or null date leaves the element with no
                                            ' text. Otherwise the value is parsed and written as
                                            ' yyyy-MM-dd.
                                            If IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), "", dt.Rows(LabelIndex)(strElementName)) <> "" Then
                                                textWriter.WriteString(CDate(CStr(dt.Rows(LabelIndex)(strElementName))).ToString("yyyy-MM-dd"))
                                            End If
                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                            Dim strElementValue1 As String
                                            ' TRUE, 1, YES and Y in any case give true. Every
                                            ' other value, including null, gives false.
                                            Dim s As String = UCase(CStr(IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), "", dt.Rows(LabelIndex)(strElementName))).Trim)
                                            If s = "TRUE" OrElse s = "1" OrElse s = "YES" OrElse s = "Y" Then
                                                strElementValue1 = "true"
                                            Else
                                                strElementValue1 = "false"
                                            End If
                                            textWriter.WriteString(strElementValue1)
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                            Dim wbDisclosure As WebBrowser = Nothing
                                            Dim html1 As String
                                            ' Values starting with "{\" are loaded as RTF and
                                            ' anything else as plain text, so both forms end up as
                                            ' RTF in rDisclosure.
                                            If IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), "", dt.Rows(LabelIndex)(strElementName)).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), "", dt.Rows(LabelIndex)(strElementName))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), "", dt.Rows(LabelIndex)(strElementName))
                                            End If
                                            ' Blank text writes an empty element.
                                            If rDisclosure.Text.Trim = "" Then
                                            Else
                                                html1 = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim

                                                ' If ConvertToHTMLFile returns nothing, RTFtoHTML
                                                ' writes a temporary .htm file. A hidden browser
                                                ' loads that file, and its DocumentText becomes the
                                                ' value.
                                                If html1 = "" Then
                                                    wbDisclosure = New WebBrowser
                                                    Dim objRTFtoHTML As New RTFtoHTML()
                                                    objRTFtoHTML.rtf = rDisclosure.Rtf
                                                    File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
                                                    wbDisclosure.Visible = False
                                                    wbDisclosure.Navigate(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                    ' The loop pumps messages until the browser finishes
                                                    ' loading. Without this, DocumentText could be read
                                                    ' before the page is ready.
                                                    While wbDisclosure.ReadyState <> WebBrowserReadyState.Complete
                                                        System.Windows.Forms.Application.DoEvents()
                                                    End While
                                                    textWriter.WriteString(wbDisclosure.DocumentText)
                                                    ' lnDisclosure advances so that each fallback
                                                    ' disclosure writes to a new temporary file name.
                                                    lnDisclosure = lnDisclosure + 1
                                                    wbDisclosure.Stop()
                                                    wbDisclosure.Dispose()
                                                Else
                                                    html1 = CleanHtml(html1, chkIncludeBorder.Checked)
                                                    ' If CleanHtml returns an empty result, the plain
                                                    ' text from rDisclosure is written instead.
                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(html1), rDisclosure.Text, html1).ToString())
                                                End If
                                            End If
                                        Case Else
                                            ' All other types are written as trimmed text after
                                            ' ReplaceSpecialCharacter.
                                            textWriter.WriteString(ReplaceSpecialCharacter(CStr(Microsoft.VisualBasic.IIf(IsDBNull(dt.Rows(LabelIndex)(strElementName)), "", dt.Rows(LabelIndex)(strElementName))).Trim))
                                    End Select
                                    textWriter.WriteEndElement()
                                    ' Clearing the flag after the element closes stops the error
                                    ' handler from closing an enclosing element by mistake.
                                    blnStartElement = False
                                    '================================================================================
                                    ' Add Tagged Element to table
                                    '================================================================================
                                    dRow = dtElementTaging.NewRow
                                    ' Each written fact is logged with its element, tag id,
                                    ' context, table and company in dtElementTaging.
                                    dRow("ElementName") = strTaxonomyElement
                                    dRow("TAGName") = "TAG" & lnTAG.ToString
                                    dRow("ContextRefence") = strTagContextRef
                                    dRow("TableName") = strTableName
                                    dRow("CompanyID") = intCompanyID
                                    dtElementTaging.Rows.Add(dRow)
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next
ExitLine:
        Exit Sub
ErrLine:
        MsgBox(Err.Description)
        ' Closing the open element keeps the writer's nesting balanced before the method exits.
        ' lnTAG keeps any number already taken for the failed fact.
        If blnStartElement Then textWriter.WriteEndElement()
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and leaves through ExitLine, so the caller continues with its
        ' next schedule.
        Resume ExitLine
    End Sub
End Class
