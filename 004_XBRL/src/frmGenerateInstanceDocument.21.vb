' Turns the rows of a tangible-asset schedule table into XBRL facts written by a shared
' XmlTextWriter. The method queries the table for the current company, financial year, report type
' and year detail. It maps each column to a taxonomy element by removing a period suffix, and
' skips abstract elements and blank or zero values unless the element is mandatory. For each fact
' it asks CreateContextReferenceNew for a context built from the tangible-asset class and
' sub-class axes. It then writes the element with id, decimals, contextRef and unitRef attributes,
' increments the caller's tag counter and adds the fact to dtElementTaging.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel.XlUnderlineStyle
Imports Microsoft.Office.Interop.Excel.XlLineStyle
Imports Microsoft.Office.Interop.Excel.XlBorderWeight
Imports FarPoint.Win.Spread

Partial Public Class frmGenerateInstanceDocument

    ''' <summary>
    ''' The connection, taxonomy, mandatory-element table, company, year and rounding settings come
    ''' from the shared DRALETIX state. lnTAG is passed by reference, so TAG numbering carries on
    ''' across successive tables instead of restarting. Any runtime error jumps to L1, which
    ''' abandons the rest of this table.
    ''' </summary>
    Private Sub WriteScheduleDetailsTangibleAssetAddinfo(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, _
  ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        'Purpose			: Writes Transctions for all the tables except Directors Report and Auditors Report
        'Input Parameters	:   strTableName    ->  Name Of Table For Which Schedule Details to be Written
        '						textWriter      ->  The Current Instance of XmlTextWriter classs
        '                       lnTAG           ->  Counter Variable Of type long
        On Error GoTo L1
        Dim dtTable As DataTable
        Dim dsTable As DataSet
        Dim adpTable As SqlDataAdapter
        Dim dr As DataRow
        Dim blnElementOpen As Boolean
        Dim strAttribute As String
        Dim strColumnName As String
        Dim strTemp1 As String
        Dim strPrefix As String
        Dim strContextRef As String = ""
        Dim bolWriteElement As Boolean
        Dim lnColumnIndex As Integer

        dsTable = New DataSet
        dtTable = New DataTable
        blnElementOpen = False

        ' Reopens the shared connection when it is Closed or Broken, so the adapter below always
        ' gets an open connection.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' Any ']' in the table name is doubled inside the brackets. Company ID and report type are
        ' embedded as numbers, while FY and YearDetail go in as parameters. Ordering by ID writes
        ' facts in the stored row order.
        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        adpTable = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' If(value, "") sends an empty string when the shared FY is Nothing, so the parameter
        ' always carries a value.
        adpTable.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        adpTable.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' The literal key "strTableName" is used both when filling and when reading back on the
        ' next line, so the two must stay identical.
        adpTable.Fill(dsTable, "strTableName")
        dtTable = dsTable.Tables("strTableName")

        'Purpose			: Find the Prefix For the element ClassesOfTangibleAssetsAxis
        Dim strStartElement1 As String = "ClassesOfTangibleAssetsAxis"
        Dim strMemberName As String
        ' Looks up the prefix of the class axis once for all rows. If the element is missing from
        ' the taxonomy, indexing (0) throws and control goes to L1.
        Dim strStartPrefix1 As String = CStr(DRALETIX.dtTaxonomy.Select("ElementName='" + strStartElement1 + "'")(0)("Prefix"))
        ' An empty prefix only shows the table name in a message box, and processing continues.
        If strStartPrefix1 = "" Then
            MsgBox(strTableName)
        End If
        Dim strSubStartElement1 As String = "SubClassesOfTangibleAssetsAxis"
        ' Clears the status label. It is then set again for each element written.
        lblStatus2.Text = ""
        For intRowCount As Integer = 0 To dtTable.Rows.Count - 1
            ' Reset for every row, so each row gets its own context ID from
            ' CreateContextReferenceNew.
            Dim strContextID As String = ""
            ' DBNull cells become empty strings. "CompanyTotalTangibleAssetsMember" in this column
            ' later selects the context form without the class axis.
            Dim strStartMember1 As String = IIf(IsDBNull(dtTable.Rows(intRowCount)("ClassesOfTangibleAssetsAxis")), "", dtTable.Rows(intRowCount)("ClassesOfTangibleAssetsAxis"))
            strMemberName = IIf(IsDBNull(dtTable.Rows(intRowCount)("MemberName")), "", dtTable.Rows(intRowCount)("MemberName"))
            Dim strSubStartMember1 As String = IIf(IsDBNull(dtTable.Rows(intRowCount)("SubClassesOfTangibleAssetsAxis")), "", dtTable.Rows(intRowCount)("SubClassesOfTangibleAssetsAxis"))

            ' The sub-class member with '*' removed and trimmed is passed to every context call.
            ' The raw value is passed alongside it.
            strTemp1 = strSubStartMember1
            strTemp1 = strTemp1.Replace("*", "").Trim

            ' When a condition column is named, rows whose value in that column is null or empty
            ' are skipped entirely. When it is blank, every row is processed.
            If strConitionElement = "" OrElse IIf(IsDBNull(dtTable.Rows(intRowCount)(strConitionElement)), "", dtTable.Rows(intRowCount)(strConitionElement)) <> "" Then


                ' Every column is visited, including key columns. They only produce facts when
                ' their name, after the suffix is removed, exists in the taxonomy.
                For lnColumnIndex = 0 To dtTable.Columns.Count - 1
                    bolWriteElement = False
                    strColumnName = ""
                    strAttribute = dtTable.Columns(lnColumnIndex).ColumnName
                    strAttribute = strAttribute.Replace("*", "").Trim

                    ' The suffix lengths are fixed: "-Opening" and "-Closing" are 8 characters,
                    ' "-Brought Forward" is 16 and "-Carried to Balance Sheet" is 25. For example,
                    ' "Land-Closing" (12 characters) becomes Substring(0, 4) = "Land". Columns
                    ' without a suffix map to themselves.
                    If strAttribute.EndsWith("-Opening") Then
                        strColumnName = strAttribute.Substring(0, strAttribute.Length - 8)
                    ElseIf strAttribute.EndsWith("-Closing") Then
                        strColumnName = strAttribute.Substring(0, strAttribute.Length - 8)
                    ElseIf strAttribute.EndsWith("-Brought Forward") Then
                        strColumnName = strAttribute.Substring(0, strAttribute.Length - 16)
                    ElseIf strAttribute.EndsWith("-Carried to Balance Sheet") Then
                        strColumnName = strAttribute.Substring(0, strAttribute.Length - 25)
                    Else
                        strColumnName = strAttribute
                    End If

                    ' Opening columns are skipped for the current financial year when first year
                    ' of filing is checked, so no opening fact is written in that case.
                    If (strAttribute.EndsWith("-Opening") And strYearDetail = DRALETIX.strFY And chkFirstYearOfFiling.Checked) Then
                    Else


                        ' Columns whose base name is not a taxonomy element are silently ignored.
                        If DRALETIX.dtTaxonomy.Select("ElementName ='" + strColumnName + "'").Length = 0 Then
                        Else
                            strPrefix = CStr(DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("Prefix"))
                            ' An empty prefix only shows the element name, and the element is
                            ' still written.
                            If strPrefix = "" Then
                                MsgBox(strColumnName)
                            End If

                            ' Abstract elements are never written. ToLower makes the "true" test
                            ' case-insensitive.
                            If DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("Abstract").ToString.ToLower <> "true" Then


                                ' Mandatory elements are always written, even when their value is
                                ' empty or zero.
                                If DRALETIX.dtMandatory.Select("ElementName='" + strColumnName + "'").Length > 0 Then
                                    bolWriteElement = True
                                End If
                                If bolWriteElement = False Then
                                    ' Non-mandatory elements need a non-empty value. The numeric
                                    ' types in the next case also need Val to be non-zero. So "0",
                                    ' "0.00" or "abc" (Val 0) are skipped, while "12abc" (Val 12)
                                    ' is written.
                                    If IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute)) <> "" Then
                                        Select Case DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                If Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute))) <> 0 Then
                                                    bolWriteElement = True
                                                End If
                                            Case Else
                                                bolWriteElement = True
                                        End Select
                                    End If


                                End If

                                ' This one element is forced out whatever its value and whatever
                                ' the mandatory table says.
                                If strColumnName = "AdditionalDepreciationOnRevaluedAmountOfTangibleAssetsDisclosedSeparatelyIfMaterial" Then
                                    bolWriteElement = True
                                End If

                                If bolWriteElement = True Then


                                    ' Incremented only when a fact is actually written, so ids
                                    ' stay consecutive and become "TAG" plus the count.
                                    lnTAG = lnTAG + 1

                                    strContextRef = ""
                                    ' Duration elements get a "D" context for the last four
                                    ' characters of the year detail. For a year detail ending
                                    ' "2024", the reference becomes "D2024-" plus the context ID.
                                    ' A period type other than duration or instant leaves
                                    ' strContextRef empty, and no contextRef is written.
                                    If DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("PeriodType") = "duration" Then
                                        ' For the company total member, only the sub-class axis
                                        ' and member are passed. For other rows, the class axis is
                                        ' paired with MemberName (not the class-axis column),
                                        ' followed by the sub-class axis and member.
                                        If strStartMember1 = "CompanyTotalTangibleAssetsMember" Then
                                            CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strContextID, textWriter, strTemp1, strStartPrefix1, strSubStartElement1, strSubStartMember1, "", "", "", "", "", "", False, "Tangible")
                                            strContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strContextID
                                        Else
                                            CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strContextID, textWriter, strTemp1, strStartPrefix1, strStartElement1, strMemberName, strSubStartElement1, strSubStartMember1, "", "", "", "", False, "Tangible")
                                            strContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strContextID
                                        End If

                                    ElseIf DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("PeriodType") = "instant" Then
                                        ' Opening and brought-forward instants refer to the
                                        ' previous year. For example, "2024" - 1 gives 2023, which
                                        ' Val and ToString turn into "2023". Closing and other
                                        ' instants use the year itself.
                                        If strAttribute.EndsWith("-Opening") Or strAttribute.EndsWith("-Brought Forward") Then
                                            If strStartMember1 = "CompanyTotalTangibleAssetsMember" Then
                                                CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strContextID, textWriter, strTemp1, strStartPrefix1, strSubStartElement1, strSubStartMember1, "", "", "", "", "", "", False, "Tangible")
                                                strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strContextID
                                            Else
                                                CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strContextID, textWriter, strTemp1, strStartPrefix1, strStartElement1, strMemberName, strSubStartElement1, strSubStartMember1, "", "", "", "", False, "Tangible")
                                                strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strContextID
                                            End If

                                        Else
                                            If strStartMember1 = "CompanyTotalTangibleAssetsMember" Then
                                                CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strContextID, textWriter, strTemp1, strStartPrefix1, strSubStartElement1, strSubStartMember1, "", "", "", "", "", "", False, "Tangible")
                                                strContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strContextID
                                            Else
                                                CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strContextID, textWriter, strTemp1, strStartPrefix1, strStartElement1, strMemberName, strSubStartElement1, strSubStartMember1, "", "", "", "", False, "Tangible")
                                                strContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strContextID
                                            End If

                                        End If
                                    End If
                                    ' Only one element is open at a time. The flag lets the error
                                    ' handler close it so the XML stays balanced.
                                    textWriter.WriteStartElement(strPrefix & ":" & strColumnName)
                                    blnElementOpen = True
                                    lblStatus2.Text = "Writing Taxonomy Element : " & strColumnName
                                    ' Pumps messages so the status label repaints during long
                                    ' writes.
                                    Application.DoEvents()
                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                    ' Monetary and shares facts use the caller's decimals. Percent
                                    ' uses 4, decimal and pure use 2, and per-share uses INF.
                                    ' Other types get no decimals attribute.
                                    Select Case DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("DataType")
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

                                    If strContextRef <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                    End If

                                    ' Decimal facts share the INR unit with monetary facts. Only
                                    ' monetary values pass through ConvertToActualAmount with the
                                    ' company rounding level; the other numeric types write Val of
                                    ' the cell, with 0 for null.
                                    Select Case DRALETIX.dtTaxonomy.Select("ElementName='" + strColumnName + "'")(0)("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(ConvertToActualAmount(DRALETIX.strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), 0, dtTable.Rows(intRowCount)(strAttribute)))))
                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), 0, dtTable.Rows(intRowCount)(strAttribute))))
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), 0, dtTable.Rows(intRowCount)(strAttribute))))
                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            ' Percent values are stored as whole percentages and
                                            ' scaled by 0.01. They are written with six decimals,
                                            ' a leading digit, no parentheses and no grouping, so
                                            ' 12.5 becomes "0.125000" and -5 becomes "-0.050000".
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), 0, dtTable.Rows(intRowCount)(strAttribute))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), 0, dtTable.Rows(intRowCount)(strAttribute))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), 0, dtTable.Rows(intRowCount)(strAttribute))))
                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                            ' An empty date writes an empty element, which can
                                            ' only happen for mandatory or forced elements.
                                            If IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute)) <> "" Then
                                                textWriter.WriteString(CDate(CStr(dtTable.Rows(intRowCount)(strAttribute))).ToString("yyyy-MM-dd"))
                                            End If
                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                            Dim strAns As String
                                            ' The match is case-insensitive after trimming.
                                            ' Anything other than TRUE, 1, YES or Y, including an
                                            ' empty cell, is written as "false".
                                            Select Case UCase(CStr(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute))).Trim)
                                                Case "TRUE", "1", "YES", "Y"
                                                    strAns = "true"
                                                Case Else
                                                    strAns = "false"
                                            End Select
                                            textWriter.WriteString(strAns)
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                            Dim wbDisclosure As New System.Windows.Forms.WebBrowser
                                            Dim strCleanedHtml As String

                                            ' Values beginning with "{\" are loaded as RTF into
                                            ' rDisclosure. Anything else is loaded as plain text,
                                            ' so Rtf always holds RTF for the conversion below.
                                            If IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute)).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute))
                                            End If

                                            ' Blank disclosures write an empty element.
                                            If rDisclosure.Text.Trim <> "" Then
                                                strCleanedHtml = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim

                                                ' If the converter returns nothing, the RTF is
                                                ' written through RTFtoHTML to a temporary .htm file
                                                ' and loaded into a hidden WebBrowser. The browser's
                                                ' document text becomes the value.
                                                If strCleanedHtml = "" Then
                                                    Dim objRTFtoHTML As New RTFtoHTML
                                                    objRTFtoHTML.rtf = rDisclosure.Rtf
                                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
                                                    wbDisclosure.Visible = False
                                                    wbDisclosure.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm")

                                                    ' Busy-waits while pumping messages until the page
                                                    ' has fully loaded. Without this, DocumentText could
                                                    ' be incomplete.
                                                    While wbDisclosure.ReadyState <> WebBrowserReadyState.Complete
                                                        Application.DoEvents()
                                                    End While
                                                    textWriter.WriteString(wbDisclosure.DocumentText)
                                                    ' Advancing the shared counter gives the next
                                                    ' fallback disclosure a new temporary file name.
                                                    DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                                    wbDisclosure.Stop()
                                                    wbDisclosure.Dispose()
                                                Else
                                                    strCleanedHtml = DRALETIX.CleanHtml(strCleanedHtml, chkIncludeBorder.Checked)
                                                    ' Falls back to the plain text if cleaning leaves
                                                    ' nothing. WriteString escapes markup characters, so
                                                    ' the HTML is stored as escaped text.
                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strCleanedHtml), rDisclosure.Text, strCleanedHtml).ToString)

                                                End If
                                            End If
                                            wbDisclosure.Dispose()
                                        Case Else
                                            ' Every other type is trimmed and passed through
                                            ' ReplaceSpecialCharacter before being written as
                                            ' text.
                                            textWriter.WriteString(DRALETIX.ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtTable.Rows(intRowCount)(strAttribute)), "", dtTable.Rows(intRowCount)(strAttribute))).Trim))
                                    End Select
                                    textWriter.WriteEndElement()
                                    ' Cleared after each close so the error handler never closes
                                    ' an element twice.
                                    blnElementOpen = False
                                    ' Adds one tracking row per fact written, linking its TAG id,
                                    ' context reference, table and company to the element name.
                                    dr = dtElementTaging.NewRow
                                    dr("ElementName") = strColumnName
                                    dr("TAGName") = "TAG" & lnTAG.ToString
                                    dr("ContextRefence") = strContextRef
                                    dr("TableName") = strTableName
                                    dr("CompanyID") = DRALETIX.intCompanyID
                                    dtElementTaging.Rows.Add(dr)

                                End If
                            End If
                        End If
                    End If

                Next

            End If

        Next

' Normal exit point, also reached through Resume L0 after an error.
L0:
        Exit Sub
L1:
        ' Shows the raw error, closes any element left open so later writes stay well-formed, then
        ' reports which table failed. Resume L0 ends the method, so the remaining rows and columns
        ' of this table are not written.
        MsgBox(Err.Description)
        If blnElementOpen = True Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " + strTableName + vbCrLf + "Error : " + Err.Description, MsgBoxStyle.Information)
        Resume L0


    End Sub

End Class
