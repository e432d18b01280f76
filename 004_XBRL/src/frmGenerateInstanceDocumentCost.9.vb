' Writes one cost schedule table into an XBRL instance document. Each database row that names a
' member becomes a set of facts, one per column that maps to a non-abstract taxonomy element.
' dtTaxonomyCost supplies each fact's prefix, period type, decimals and unit, and dtMandatoryCost
' decides whether empty or zero values are still written. For each fact a context is written
' first, then the element, and the pair is logged in dtElementTaging so a repeat of the same
' element and context is skipped. The lnTAG counter is passed by reference so fact ids keep
' increasing across calls.
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Xsl


Partial Public Class frmGenerateInstanceDocumentCost
   Inherits System.Windows.Forms.Form

#Region "   Write Schedule having one axis without member and other with members"
   ''' <summary>
   ''' strAxis1 must be an element in dtTaxonomyCost. The last four characters of strYearDetail are
   ''' read as the year. When strConitionElement names a column, rows with an empty or null value in
   ''' that column produce no facts.
   ''' </summary>
   Private Sub WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers(ByVal strTableName As String, ByVal strAxis1 As String, ByVal strAxis2 As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
      ' Any runtime error leaves the loops, so the rest of this table is not written; the handler
      ' closes a half-written element first.
      On Error GoTo ErrorHandler
      Dim ds As New DataSet
      Dim dt As New DataTable
      Dim dtr As DataRow, strContextReference As String, strColumnName As String, strMemberName As String, strElement As String
      Dim flagMandatory As Boolean, strCurrentElement As String = ""
      Dim sa As SqlDataAdapter
      Dim EntityIdentifierElementPrefix As String, ScenarioElementPrefix As String
      Dim i As Integer, j As Integer
      Dim blnContextWritten As Boolean
      ' Set while a start tag is open, so the error handler knows to close it and keep the XML
      ' nesting balanced.
      Dim blnElementOpen As Boolean = False

      ' A closed or broken shared connection is replaced with a new one built from
      ' strRegConnectionString before the query runs.
      If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
         cnDraleTix = New SqlConnection(strRegConnectionString)
         cnDraleTix.Open()
      End If

      ' Company and report type are inserted as integer text, while FY and year detail are
      ' parameters with Nothing sent as an empty string. Ordering by ID keeps the row index
      ' stable, and intAxis is built from that index.
      StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
      sa = New SqlDataAdapter(StrSql, cnDraleTix)
      sa.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
      sa.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
      ' The literal "strTableName" is only the DataSet key, and the next line reads the table back
      ' under the same key.
      sa.Fill(ds, "strTableName")
      dt = ds.Tables("strTableName")
      ' Indexing (0) on an empty Select result throws, so an axis that is missing from the
      ' taxonomy sends control to the error handler and writes nothing.
      EntityIdentifierElementPrefix = dtTaxonomyCost.Select("ElementName='" & strAxis1 & "'")(0)("Prefix")
      ScenarioElementPrefix = ""

      Dim intAxis As Integer = 0
      For i = 0 To dt.Rows.Count - 1
         ScenarioElementPrefix = ""
         ' A null MemberName becomes "", so only rows whose member ends in "Member" produce facts;
         ' other rows are passed over.
         If IIf(IsDBNull(dt.Rows(i)("MemberName")), "", dt.Rows(i)("MemberName")).EndsWith("Member") Then
            strMemberName = dt.Rows(i)("MemberName")
            strMemberName = strMemberName.Replace("*", "").Trim

            ' For these two tables, rows share an axis number until a member ending in "1Member"
            ' starts the next group. For example, A1Member, A2Member, B1Member give 1, 1, 2. Other
            ' tables use the one-based row index, which also counts rows skipped above.
            If strTableName = "Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015" Or strTableName = "Cost - AbridgedCostStatementDetailsOfUtilities2015" Then
               If strMemberName.EndsWith("1Member") Then
                  intAxis += 1
               End If
            Else
               intAxis = i + 1
            End If
            ' An empty condition lets every member row through. Otherwise the row continues only
            ' when the condition column holds a non-empty value.
            If strConitionElement = "" Then

            ElseIf IIf(IsDBNull(dt.Rows(i)(strConitionElement)), "", dt.Rows(i)(strConitionElement)) <> "" Then

            Else
               Continue For
            End If

            For j = 0 To dt.Columns.Count - 1
               flagMandatory = False
               strCurrentElement = ""
               strColumnName = dt.Columns(j).ColumnName
               strColumnName = strColumnName.Replace("*", "").Trim

               ' The suffix lengths are 8, 8, 16 and 25 characters, so "Stock-Opening" yields the
               ' element "Stock". The full column name is kept in strColumnName to read the value
               ' and to pick the period.
               If strColumnName.EndsWith("-Opening") Then
                  strCurrentElement = strColumnName.Substring(0, strColumnName.Length - 8)
               ElseIf strColumnName.EndsWith("-Closing") Then
                  strCurrentElement = strColumnName.Substring(0, strColumnName.Length - 8)
               ElseIf strColumnName.EndsWith("-Brought Forward") Then
                  strCurrentElement = strColumnName.Substring(0, strColumnName.Length - 16)
               ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                  strCurrentElement = strColumnName.Substring(0, strColumnName.Length - 25)
               Else
                  strCurrentElement = strColumnName
               End If

               ' Maps column names to the taxonomy element names used in the instance; the columns
               ' listed with GoTo NextFld are never written as facts here.
               Select Case strCurrentElement
                  Case "CETACodeOfManufacturedProduct"
                     strCurrentElement = "CTACodeOfManufacturedProduct"
                  Case "SubheadingOfCETACode"
                     strCurrentElement = "SubheadingOfCTACode"
                  Case "TotalRevenueAsPerFinancialAccounts"
                     strCurrentElement = "RevenueAsPerFinancialAccounts"
                  Case "ExtraordinaryIncome"
                     strCurrentElement = "ExceptionalAndExtraOrdinaryIncome"
                  Case "TotalRevenueIncludingExtraordinaryIncome"
                     strCurrentElement = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome"
                  Case "ProductionAsPerExciseRecords"
                     strCurrentElement = "ProductionAsPerExciseOrGSTRecords"
                  Case "ServicesProvidedAsPerServiceTaxRecords"
                     strCurrentElement = "ServicesProvidedAsPerServiceTaxOrGSTRecords"
                  Case "ExciseAndOtherDutiesOfCompany"
                     strCurrentElement = "TaxesAndOtherDutiesOfCompany"
                  Case "SRNNumberOfForm23CFormCRA2"
                     strCurrentElement = "SRNNumberOfFormCRA2"
                  Case "ExplanationOfCompanyToEveryReservationOrQualificationOfCostAuditorsExplanatory"
                     GoTo NextFld
                  Case "SRNNumberOfForm23CFormCRA2Additional1"
                     GoTo NextFld
                  Case "SRNNumberOfForm23CFormCRA2Additional2"
                     GoTo NextFld
                  Case "SRNNumberOfForm23CFormCRA2Additional3"
                     GoTo NextFld
                  Case "SRNNumberOfForm23CFormCRA2Additional4"
                     GoTo NextFld
                  Case "DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory"
                     GoTo NextFld
                  Case "FinishedGoodsStockToSalesOfCompanyInMonths"
                     GoTo NextFld

               End Select

               ' Columns that are not taxonomy elements, such as ID or MemberName, are skipped
               ' here.
               If dtTaxonomyCost.Select("ElementName ='" & strCurrentElement & "'").Length = 0 Then GoTo NextFld

               strElement = dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("Prefix")
               ' Abstract elements carry no value and are never written.
               If dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("Abstract").ToString.ToLower = "true" Then GoTo NextFld

               If dtMandatoryCost.Select("ElementName='" & strCurrentElement & "'").Length > 0 Then flagMandatory = True

               ' A non-mandatory element is written only when its value is non-empty, and for
               ' numeric types only when Val gives a non-zero result. For example, "0" in a
               ' monetary column is dropped, while "0" in a text column is written.
               If (flagMandatory = False) Then
                  If (IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName)) <> "") Then
                     Select Case dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("DataType")
                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                           If Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName))) <> 0 Then flagMandatory = True
                        Case Else
                           flagMandatory = True
                     End Select
                  End If
               End If

               If flagMandatory = True Then
                  ' The counter is incremented before the duplicate check below, so a skipped
                  ' duplicate leaves a gap in the TAG numbers.
                  lnTAG = lnTAG + 1
                  strContextReference = ""
                  blnContextWritten = False

                  ' Duration facts use a context id of "D" plus the last four characters of the
                  ' year detail plus "-" and the scenario prefix. For example, "FY2015" gives
                  ' "D2015-" followed by the prefix.
                  If dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("PeriodType") = "duration" Then
                     If blnContextWritten = True Then
                        CreateContextReferenceCYPY("D", Strings.Right(strYearDetail, 4), textWriter)
                        strContextReference = "D" & Strings.Right(strYearDetail, 4)
                     Else
                        CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, ScenarioElementPrefix, textWriter, strMemberName, EntityIdentifierElementPrefix, strAxis1, "", strAxis2, strMemberName, "", "", intAxis.ToString, "", False, "", "", "")
                        strContextReference = "D" & Strings.Right(strYearDetail, 4) & "-" & ScenarioElementPrefix
                     End If
                  ElseIf dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("PeriodType") = "instant" Then
                     ' Opening and brought-forward values are dated at the previous year end.
                     ' "2015" minus 1 gives "I2014-…", while closing and other instant values use
                     ' "I2015-…".
                     If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                        If blnContextWritten = True Then
                           CreateContextReferenceCYPY("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, textWriter)
                           strContextReference = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString
                        Else
                           CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, ScenarioElementPrefix, textWriter, strMemberName, EntityIdentifierElementPrefix, strAxis1, "", strAxis2, strMemberName, "", "", intAxis.ToString, "", False, "", "", "")
                           strContextReference = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & ScenarioElementPrefix
                        End If
                     Else
                        If blnContextWritten = True Then
                           CreateContextReferenceCYPY("I", Strings.Right(strYearDetail, 4), textWriter)
                           strContextReference = "I" & Strings.Right(strYearDetail, 4)
                        Else
                           CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, ScenarioElementPrefix, textWriter, strMemberName, EntityIdentifierElementPrefix, strAxis1, "", strAxis2, strMemberName, "", "", intAxis.ToString, "", False, "", "", "")
                           strContextReference = "I" & Strings.Right(strYearDetail, 4) & "-" & ScenarioElementPrefix
                        End If
                     End If
                  End If


                  ' An element already tagged under the same context is not written again, so the
                  ' instance never holds two facts for one element and context.
                  If dtElementTaging.Select("ElementName ='" & strCurrentElement & "' And ContextRefence ='" & strContextReference & "'").Length > 0 Then GoTo NextFld

                  textWriter.WriteStartElement(strElement & ":" & strCurrentElement)
                  blnElementOpen = True
                  textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                  ' Sets the precision per data type: monetary, integer and shares use the
                  ' caller's decimals, percent uses 4, decimal and pure use 3, and per-share uses
                  ' INF.
                  Select Case dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("DataType")
                     Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                        textWriter.WriteAttributeString("decimals", strDecimals)
                     Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("decimals", "4")
                     Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                        textWriter.WriteAttributeString("decimals", "3")
                     Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("decimals", "INF")
                     Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("decimals", strDecimals)
                  End Select

                  If strContextReference <> "" Then
                     textWriter.WriteAttributeString("contextRef", strContextReference)
                  End If

                  ' Picks the unit and value format per type; monetary amounts are scaled through
                  ' ConvertToActualAmount using strCostLevelsOfRounding.
                  Select Case dtTaxonomyCost.Select("ElementName='" & strCurrentElement & "'")(0)("DataType")
                     Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName)))))
                     Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName))))
                     Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName))))
                     Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName))))
                     Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        ' Percent inputs are stored as whole percentages and written as fractions,
                        ' so 12.5 becomes 0.125 with unit Pure.
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName))) * 0.01)
                     Case "xbrli:pureItemType"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName))) * 0.01)
                     Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("unitRef", "Shares")
                        textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)(strColumnName)), 0, dt.Rows(i)(strColumnName))))
                     Case "xbrli:dateItemType", "xbrli:dateitemtype"
                        ' An empty date writes an element with no text; otherwise the stored value
                        ' is parsed by CDate and written in ISO yyyy-MM-dd form.
                        If IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName)) <> "" Then
                           textWriter.WriteString(CDate(CStr(dt.Rows(i)(strColumnName))).ToString("yyyy-MM-dd"))
                        End If
                     Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                        Dim strBoolean As String, strBoolTemp As String
                        ' Case-insensitive after trimming: TRUE, 1, YES and Y become "true", and
                        ' anything else, including empty, becomes "false".
                        strBoolTemp = UCase(CStr(IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName))).Trim)
                        If strBoolTemp = "TRUE" Or strBoolTemp = "1" Or strBoolTemp = "YES" Or strBoolTemp = "Y" Then
                           strBoolean = "true"
                        Else
                           strBoolean = "false"
                        End If
                        textWriter.WriteString(strBoolean)
                     Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                        Dim browser As New WebBrowser
                        ' Values beginning with "{\" are loaded as RTF, and anything else is
                        ' loaded as plain text, so rDisclosure.Rtf always holds RTF for the
                        ' conversion below.
                        If IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName)).ToString.StartsWith("{\") Then
                           rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName))
                        Else
                           rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName))
                        End If

                        ' A text block that is empty once loaded writes an element with no
                        ' content.
                        If rDisclosure.Text.Trim <> "" Then
                           Dim strTemp1 As String
                           ' The first attempt converts through ConvertToHTML using the border and
                           ' without-Word checkbox settings; an empty result triggers the browser
                           ' fallback below.
                           strTemp1 = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                           strTemp1 = strTemp1.Trim
                           If strTemp1 = "" Then
                              Dim RTFHTML As New RTFtoHTML
                              RTFHTML.rtf = rDisclosure.Rtf
                              ' Each fallback writes its own temp file, named with lnDisclosure,
                              ' which is incremented after use, so later disclosures do not
                              ' overwrite one another.
                              IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", RTFHTML.html)
                              browser.Visible = False
                              browser.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                              ' Navigate is asynchronous, so the message loop is pumped until the
                              ' page finishes loading before DocumentText is read.
                              While browser.ReadyState <> WebBrowserReadyState.Complete
                                 Application.DoEvents()
                              End While
                              ' XmlTextWriter.WriteString escapes markup characters, so the HTML
                              ' is stored as escaped text inside the fact.
                              textWriter.WriteString(browser.DocumentText)
                              lnDisclosure = lnDisclosure + 1
                              browser.Stop()
                              browser.Dispose()
                           Else
                              strTemp1 = CleanHtml(strTemp1, chkIncludeBorder.Checked)
                              ' If cleaning leaves nothing, the plain text of the disclosure is
                              ' written instead.
                              textWriter.WriteString(IIf(String.IsNullOrEmpty(strTemp1), rDisclosure.Text(), strTemp1).ToString)
                           End If
                        End If
                        browser.Dispose()
                     Case Else
                        ' All other types, such as strings, are trimmed and passed through
                        ' ReplaceSpecialCharacter before writing.
                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(i)(strColumnName)), "", dt.Rows(i)(strColumnName))).Trim))
                  End Select
                  textWriter.WriteEndElement()
                  blnElementOpen = False
                  ' Logs the written fact with its element, tag id, context and table. The
                  ' duplicate check above reads this log, and it lasts beyond this call.
                  dtr = dtElementTaging.NewRow
                  dtr("ElementName") = strCurrentElement
                  dtr("TAGName") = "TAG" & lnTAG.ToString
                  dtr("ContextRefence") = strContextReference
                  dtr("TableName") = strTableName
                  dtr("CompanyID") = intCompanyID
                  dtElementTaging.Rows.Add(dtr)
               End If
' Every skip inside the column loop jumps here, which moves on to the next column of the same row.
NextFld:
            Next
         End If
      Next

ExitPoint:
      Exit Sub

ErrorHandler:
      MsgBox(Err.Description)
      ' Closing an open element keeps the writer's nesting valid so the rest of the document can
      ' still be written.
      If blnElementOpen Then
         textWriter.WriteEndElement()
      End If
      MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
      ' Resume clears the error state and leaves the method through ExitPoint, so the caller
      ' continues with its next schedule.
      Resume ExitPoint
   End Sub
#End Region


End Class
