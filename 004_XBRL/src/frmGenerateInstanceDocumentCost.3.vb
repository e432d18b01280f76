' Writes the rows of one schedule table as XBRL facts into an instance document that is being
' built through an XmlTextWriter. It loads the rows for the current company, FY, report type and
' year detail. It skips rows whose identifying name is blank and maps each remaining column to a
' taxonomy element in dtTaxonomyCost. For each value it gets a context from
' CreateContextReferenceNew and writes one element, with decimals, unitRef and value chosen by the
' element's data type. Form-level state is shared across calls: the connection cnDraleTix, the
' dtElementTaging register, intServiceStartSrNo, lnDisclosure and the ByRef lnTAG counter. Because
' of that state, the order in which schedules are written affects row numbering and which
' duplicates get skipped.
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports System.Diagnostics.FileVersionInfo
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath

Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits facts for every qualifying row and column of strTableName, using the last four
    ''' characters of strYearDetail as the year in each context. lnTAG is ByRef and grows by one per
    ''' fact written, so the caller sees the updated count. strDecimals is used only for monetary,
    ''' decimal, integer and shares types. strAxis1 must exist as an ElementName in dtTaxonomyCost,
    ''' or the lookup below fails and the error handler ends the call.
    ''' </summary>
    Private Sub WriteScheduleDetailsWithoutMember(ByVal strTableName As String, ByVal strAxis1 As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0)
        ' Any runtime error jumps to L28, which closes an open element, shows a message and
        ' resumes at L27 to leave the method. Rows and columns after the failure are not written.
        On Error GoTo L28
        Dim dsData As New DataSet
        Dim dtData As New DataTable
        Dim daData As SqlClient.SqlDataAdapter
        Dim drDisclosure As System.Data.DataRow
        Dim strElementName As String
        Dim strBagValue As String
        Dim strElementValue As String
        Dim blnStartElement As Boolean

        ' The shared connection is rebuilt only when it is Closed or Broken; in any other state
        ' the existing object is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        ' The table name is bracketed with any "]" doubled, and the other filters go in as
        ' parameters. Ordering by ID fixes row positions, which matters because a row's position
        ' becomes its row number in the context.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail Order by ID"

        daData = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daData.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' A Nothing FY or year detail is sent as an empty string through the If coalescing
        ' operator.
        daData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daData.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' The DataTable is named by the literal text "strTableName", not the variable, so the next
        ' line must read it back by that same literal.
        daData.Fill(dsData, "strTableName")
        dtData = dsData.Tables("strTableName")
        Dim strPrefix As String = ""
        Dim strColumnName As String
        Dim blnMandatory As Boolean
        Dim intRow, intColumn As Integer

        ' Takes the axis element's prefix, and the index (0) throws when the axis is missing. Once
        ' a column has a taxonomy element, its prefix replaces this value.
        Dim strTablePrefix As String = dtTaxonomyCost.Select("ElementName='" & strAxis1 & "'")(0).Item("Prefix")

        Dim strReference As String

        strReference = ""
        For intRow = 0 To dtData.Rows.Count - 1


            ' For the tables listed in this chain, a row whose identifying name column is null or
            ' empty is skipped whole. In every other table, all rows go on to the column loop.
            If strTableName = "Cost - CostAuditReport" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfCostAuditorOrCostAuditorsFirm")), "", dtData.Rows(intRow).Item("NameOfCostAuditorOrCostAuditorsFirm")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - CostAuditReport2015" Or strTableName = "Cost - CostAuditReportBeforeApril2014" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfCostAuditorOrCostAuditorsFirm")), "", dtData.Rows(intRow).Item("NameOfCostAuditorOrCostAuditorsFirm")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - QuantitativeInformationofProductOrActivityGroupDetails" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfProductOrActivityGroup")), "", dtData.Rows(intRow).Item("NameOfProductOrActivityGroup")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - QuantitativeInformationofProductOrActivityGroupDetails2015" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfManufacturedProduct")), "", dtData.Rows(intRow).Item("NameOfManufacturedProduct")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - QuantitativeInformationofServiceDetails2015" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfService")), "", dtData.Rows(intRow).Item("NameOfService")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - AbridgedCostStatementOfProductOrActivityGroupDetails" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfProductOrActivityGroup")), "", dtData.Rows(intRow).Item("NameOfProductOrActivityGroup")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfManufacturedProduct")), "", dtData.Rows(intRow).Item("NameOfManufacturedProduct")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfService")), "", dtData.Rows(intRow).Item("NameOfService")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - OperatingRatioAnalysisOfProductORActivityGroupDetails" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfProductOrActivityGroup")), "", dtData.Rows(intRow).Item("NameOfProductOrActivityGroup")) = "" Then
                    Continue For
                End If

            ElseIf strTableName = "Cost - ProfitabilityOfProductOrService2015" Then

                If IIf(IsDBNull(dtData.Rows(intRow).Item("NameOfManufacturedProductOrService")), "", dtData.Rows(intRow).Item("NameOfManufacturedProductOrService")) = "" Then
                    Continue For
                End If
            End If

            ' Each column is treated on its own, and blnMandatory and strPrefix are reset so
            ' nothing carries over from the previous column.
            For intColumn = 0 To dtData.Columns.Count - 1
                blnMandatory = False
                strPrefix = ""
                strColumnName = dtData.Columns(intColumn).ColumnName
                ' A period suffix is cut by its exact length: 8 for "-Opening" and "-Closing", 16
                ' for "-Brought Forward", 25 for "-Carried to Balance Sheet". For example,
                ' "Stock-Opening" becomes "Stock". Both the opening and closing columns then map
                ' to one element and differ only by context year.
                If strColumnName.EndsWith("-Opening") Then
                    strPrefix = strColumnName.Substring(0, strColumnName.Length - 8)
                ElseIf strColumnName.EndsWith("-Closing") Then
                    strPrefix = strColumnName.Substring(0, strColumnName.Length - 8)
                ElseIf strColumnName.EndsWith("-Brought Forward") Then
                    strPrefix = strColumnName.Substring(0, strColumnName.Length - 16)
                ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                    strPrefix = strColumnName.Substring(0, strColumnName.Length - 25)
                Else
                    strPrefix = strColumnName
                End If
                ' Renames some column names to the element names used in the taxonomy table. The
                ' listed columns are never written. The match is on the name after the suffix has
                ' been cut off.
                Select Case strPrefix
                    Case "CETACodeOfManufacturedProduct"
                        strPrefix = "CTACodeOfManufacturedProduct"
                    Case "SubheadingOfCETACode"
                        strPrefix = "SubheadingOfCTACode"
                    Case "TotalRevenueAsPerFinancialAccounts"
                        strPrefix = "RevenueAsPerFinancialAccounts"
                    Case "ExtraordinaryIncome"
                        strPrefix = "ExceptionalAndExtraOrdinaryIncome"
                    Case "TotalRevenueIncludingExtraordinaryIncome"
                        strPrefix = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome"
                    Case "ProductionAsPerExciseRecords"
                        strPrefix = "ProductionAsPerExciseOrGSTRecords"
                    Case "ServicesProvidedAsPerServiceTaxRecords"
                        strPrefix = "ServicesProvidedAsPerServiceTaxOrGSTRecords"
                    Case "ExciseAndOtherDutiesOfCompany"
                        strPrefix = "TaxesAndOtherDutiesOfCompany"
                    Case "SRNNumberOfForm23CFormCRA2"
                        strPrefix = "SRNNumberOfFormCRA2"
                    Case "ExplanationOfCompanyToEveryReservationOrQualificationOfCostAuditorsExplanatory"
                        Continue For
                    Case "SRNNumberOfForm23CFormCRA2Additional1"
                        Continue For
                    Case "SRNNumberOfForm23CFormCRA2Additional2"
                        Continue For
                    Case "SRNNumberOfForm23CFormCRA2Additional3"
                        Continue For
                    Case "SRNNumberOfForm23CFormCRA2Additional4"
                        Continue For
                    Case "DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory"
                        Continue For
                    Case "FinishedGoodsStockToSalesOfCompanyInMonths"
                        Continue For
                End Select
                ' For this table, these two columns are skipped before any taxonomy lookup.
                If strTableName = "Compliance - QuantitativeInformationDetails" Then
                    If strColumnName = "OtherIncomesOfCompany" Or Trim(strColumnName) = "TotalRevenueAsPerFinancialAccounts" Then
                        Continue For
                    End If
                End If

                ' In these two tables, an empty code column is skipped even if the element is
                ' mandatory, because this test comes before the mandatory check. The test uses the
                ' raw column name, not the renamed prefix.
                If strTableName = "Cost - ProfitabilityOfProductOrService2015" Or strTableName = "Cost - ProductOrActivityGroupDetails2015" Then
                    If strColumnName = "CETACodeOfManufacturedProduct" Or strColumnName = "SubheadingOfCETACode" Or strColumnName = "ServiceCode" Or strColumnName = "SubheadingOfServiceCode" Then
                        If IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName)).ToString = "" Then
                            Continue For
                        End If
                    End If

                    ' intServiceStartSrNo is form-level and is set only while it is zero, to the
                    ' 1-based position of the first row whose sector is "Service". For example, a
                    ' first service row at index 3 gives 4. The service tables later add their own
                    ' row index to it.
                    If strTableName = "Cost - ProductOrActivityGroupDetails2015" And strColumnName = "SelectSectorForClassifyingManufacturedProductOrService" And intServiceStartSrNo = 0 And IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName)).ToString = "Service" Then
                        intServiceStartSrNo = intRow + 1
                    End If
                End If

                ' Columns with no matching taxonomy element are ignored, and so are abstract
                ' elements, since those carry no values.
                If dtTaxonomyCost.Select("ElementName ='" & strPrefix & "'").Length = 0 Then Continue For

                strTablePrefix = dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("Prefix")
                If dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("Abstract").ToString.ToLower = "true" Then
                    Continue For
                End If

                ' An element listed in dtMandatoryCost is written even when its value is empty;
                ' the empty value becomes 0 or an empty string further down.
                If dtMandatoryCost.Select("ElementName='" & strPrefix & "'").Length > 0 Then
                    blnMandatory = True
                End If

                ' In this one table, empty values are written whether or not the element is
                ' mandatory.
                If strTableName <> "Cost - AbridgedCostStatementOfProductOrActivityGroupDetails" Then
                    If blnMandatory = False And IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName)).ToString = "" Then
                        Continue For
                    End If
                End If

                ' strReference is cleared before the context call, then prefixed with the period
                ' letter and year once the call returns. If PeriodType is neither duration nor
                ' instant, it stays empty and no contextRef attribute is written.
                strReference = ""
                ' The two service tables number rows as intServiceStartSrNo + intRow, so they
                ' continue after the product rows. For example, with intServiceStartSrNo 4, row
                ' index 0 gets "4". All other tables use intRow + 1.
                If strTableName = "Cost - QuantitativeInformationofServiceDetails2015" Or strTableName = "Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015" Then
                    If dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("PeriodType") = "duration" Then
                        CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strReference, textWriter, strStartElement, strTablePrefix, strAxis1, _
                         "", "", "", "", "", (intServiceStartSrNo + intRow).ToString, "", False, "", "", "")

                        strReference = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strReference
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("PeriodType") = "instant" Then
                        ' Opening and brought-forward instants belong to the previous year-end.
                        ' With strYearDetail ending "2016", the reference starts "I2015-". Val
                        ' turns the difference of the string and 1 into a number.
                        If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                            CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strReference, textWriter, strStartElement, strTablePrefix, strAxis1, _
                                         "", "", "", "", "", (intServiceStartSrNo + intRow).ToString, "", False, "", "", "")

                            strReference = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strReference
                        Else
                            CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strReference, textWriter, strStartElement, strTablePrefix, strAxis1, _
                                         "", "", "", "", "", (intServiceStartSrNo + intRow).ToString, "", False, "", "", "")

                            strReference = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strReference
                        End If
                    End If
                Else


                    ' The same period rules apply to the other tables, except that the row number
                    ' is simply the 1-based row position.
                    If dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("PeriodType") = "duration" Then
                        CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strReference, textWriter, strStartElement, strTablePrefix, strAxis1, _
                                         "", "", "", "", "", (intRow + 1).ToString, "", False, "", "", "")

                        strReference = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strReference
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("PeriodType") = "instant" Then
                        ' Closing and carried-to-balance-sheet instants fall to this branch and
                        ' use the current year, as do columns with no suffix.
                        If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                            CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strReference, textWriter, strStartElement, strTablePrefix, strAxis1, _
                                         "", "", "", "", "", (intRow + 1).ToString, "", False, "", "", "")

                            strReference = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strReference
                        Else
                            CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strReference, textWriter, strStartElement, strTablePrefix, strAxis1, _
                                         "", "", "", "", "", (intRow + 1).ToString, "", False, "", "", "")

                            strReference = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strReference
                        End If
                    End If
                End If



                ' A fact whose element and context were already written, in this call or an
                ' earlier one, is skipped. This works because every written fact is added to
                ' dtElementTaging at the end of the loop.
                If dtElementTaging.Select("ElementName ='" & strPrefix & "' And ContextRefence ='" & strReference & "'").Length > 0 Then
                    Continue For
                End If
                ' The counter is raised before writing, so ids run TAG1, TAG2 and onward, and stay
                ' distinct across calls that share lnTAG.
                lnTAG = lnTAG + 1
                textWriter.WriteStartElement(strTablePrefix & ":" & strPrefix)
                ' The flag stays True while the element is open, so the error handler can close it
                ' before leaving.
                blnStartElement = True

                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                ' Only numeric types get a decimals attribute: percent uses "4", pure uses "2" and
                ' per-share uses "INF". Dates, booleans, text blocks and other types get none.
                ' Integer types match only in their exact casing.
                Select Case dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("DataType")
                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                        textWriter.WriteAttributeString("decimals", strDecimals)
                    Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("decimals", "4")
                    Case "xbrli:pureItemType"
                        textWriter.WriteAttributeString("decimals", "2")
                    Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("decimals", "INF")
                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("decimals", strDecimals)
                End Select

                ' An empty reference means the element is written without a contextRef attribute.
                If strReference <> "" Then textWriter.WriteAttributeString("contextRef", strReference)

                ' Null numeric values become 0 through Val, and Val reads only leading numeric
                ' text, so "12abc" gives 12. Monetary amounts are passed through
                ' ConvertToActualAmount with the form's rounding level.
                Select Case dtTaxonomyCost.Select("ElementName='" & strPrefix & "'")(0).Item("DataType")
                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName)))))
                    Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName))))
                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName))))
                    Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName))))
                    Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        ' Percent and pure values are stored as whole percentages and scaled down,
                        ' so 12.5 is written as 0.125.
                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName))) * 0.01)
                    Case "xbrli:pureItemType"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName))) * 0.01)
                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("unitRef", "Shares")
                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), 0, dtData.Rows(intRow).Item(strColumnName))))
                    Case "xbrli:dateItemType", "xbrli:dateitemtype"
                        ' An empty date leaves the element empty. Otherwise CDate parses the text
                        ' by the current culture and writes it as yyyy-MM-dd. A value it cannot
                        ' parse raises an error and goes to the handler.
                        If IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName)) <> "" Then
                            textWriter.WriteString(CDate(CStr(dtData.Rows(intRow).Item(strColumnName))).ToString("yyyy-MM-dd"))
                        End If
                    Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                        Dim strBooleanValue As String
                        Dim strTempValue As String
                        ' After trimming and upper-casing, only TRUE, 1, YES or Y become "true".
                        ' Everything else, including an empty value, becomes "false".
                        strTempValue = UCase(CStr(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName))).Trim)
                        If strTempValue = "TRUE" OrElse strTempValue = "1" OrElse strTempValue = "YES" OrElse strTempValue = "Y" Then
                            strBooleanValue = "true"
                        Else
                            strBooleanValue = "false"
                        End If
                        textWriter.WriteString(strBooleanValue)
                    Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                        Dim wbDisclosure As System.Windows.Forms.WebBrowser

                        ' Text starting with "{\" is loaded as RTF, and anything else as plain
                        ' text. Both go into the rDisclosure control so the conversion below
                        ' always reads RTF from it.
                        If IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName)).ToString.StartsWith("{\") Then
                            rDisclosure.Rtf = IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName))
                        Else
                            rDisclosure.Text = IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName))
                        End If

                        ' An empty disclosure leaves the element empty.
                        If rDisclosure.Text.Trim <> "" Then

                            Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                            ' When ConvertToHTML gives nothing, the RTFtoHTML output goes to a
                            ' temp file named with lnDisclosure and is loaded in a hidden
                            ' WebBrowser. The loop pumps DoEvents until ReadyState is Complete,
                            ' then DocumentText is written. Raising lnDisclosure gives each such
                            ' file its own name.
                            If strHTML = "" Then
                                Dim objRTFtoHTML As New RTFtoHTML
                                objRTFtoHTML.rtf = rDisclosure.Rtf
                                System.IO.File.WriteAllText(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)

                                wbDisclosure = New System.Windows.Forms.WebBrowser
                                wbDisclosure.Visible = False
                                wbDisclosure.Navigate(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                While wbDisclosure.ReadyState <> WebBrowserReadyState.Complete
                                    Windows.Forms.Application.DoEvents()
                                End While
                                textWriter.WriteString(wbDisclosure.DocumentText)
                                lnDisclosure = lnDisclosure + 1
                                wbDisclosure.Stop()
                                wbDisclosure.Dispose()
                            Else
                                ' The cleaned HTML is used if any is left; otherwise the plain
                                ' text is written. WriteString escapes markup characters either
                                ' way.
                                strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                            End If
                        End If

                    Case Else
                        ' Any other type is written as trimmed text after ReplaceSpecialCharacter,
                        ' with null written as an empty string.
                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtData.Rows(intRow).Item(strColumnName)), "", dtData.Rows(intRow).Item(strColumnName))).Trim))
                End Select
                textWriter.WriteEndElement()
                blnStartElement = False
                ' Registers the written fact by element, tag id, context and company. The
                ' duplicate check above relies on this row for later columns and later calls.
                drDisclosure = dtElementTaging.NewRow
                drDisclosure("ElementName") = strPrefix
                drDisclosure("TAGName") = "TAG" & lnTAG.ToString
                drDisclosure("ContextRefence") = strReference
                drDisclosure("CompanyID") = intCompanyID
                dtElementTaging.Rows.Add(drDisclosure)
            Next intColumn

        Next intRow


' Both normal completion and the error handler's Resume leave through this label.
L27:
        Exit Sub
L28:
        ' An element left open is closed first, so the handler does not leave the writer in the
        ' middle of an element.
        If blnStartElement Then textWriter.WriteEndElement()
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume L27


    End Sub

End Class
