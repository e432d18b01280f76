' Writes one XBRL fact per qualifying cell of a related-party cost schedule table into an open
' XmlTextWriter, reading the rows for the current company, year, report type and year detail. Each
' row whose domain column names a member is walked column by column. Column headers are mapped to
' taxonomy element names and checked against the cost taxonomy and mandatory tables. For each
' fact, a context is built through the context helpers and the element is recorded in
' dtElementTaging, so later calls skip the same element in the same context. Shared form state
' (connection, taxonomy tables, tag counter, disclosure counter) is read and updated throughout.
Imports System.Xml
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports GalreRenUpdate
Imports System.Data.SqlClient


Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form
#Region "WriteScheduleDetailsWithTwoAxisANDOtherMembers"
    ''' <summary>
    ''' Emits facts for every member row of strTableName, numbering each written element through the
    ''' ByRef lnTAG counter so ids stay unique across calls sharing the same writer. strAxis1 must
    ''' exist in dtTaxonomyCost, since its prefix is read before the loop. strConitionElement, when
    ''' non-empty, names a column that must be non-blank for a row to be written. strStartElement
    ''' and intRowRef are not read here.
    ''' </summary>
    Private Sub WriteScheduleDetailsWithTwoAxisWithoutMemberAndOtherWithMembers(strTableName As String, strAxis1 As String, strAxis2 As String, strAxis3 As String, ByRef textWriter As System.Xml.XmlTextWriter, ByRef lnTAG As Long, strDecimals As String, strStartElement As String, strYearDetail As String, Optional intRowRef As Integer = 0, Optional strConitionElement As String = "")

        ' Any runtime error jumps to PROC_ERR, which reports it and leaves the sub, so rows after
        ' a failing one are not written.
        On Error GoTo PROC_ERR
        Dim da As System.Data.SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim blnElementOpen As Boolean = False
        Dim drnewrowTagging As DataRow
        Dim strMemberName As String
        Dim strtaxonomyElement As String
        Dim strPrefix As String
        Dim strElementPrefix As String
        Dim blnWriteElement As Boolean
        ' The shared connection is rebuilt from strRegConnectionString when it is closed or
        ' broken; a connection that is already open is reused as is.
        If cnDraleTix.State = System.Data.ConnectionState.Closed Or cnDraleTix.State = System.Data.ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The table name cannot be a parameter, so it is bracket-quoted with any ']' doubled. The
        ' filter values are passed as parameters, with a null FY or YearDetail sent as an empty
        ' string. Ordering by ID keeps the output order equal to the entry order, which also fixes
        ' the row number passed to the context builder.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail Order by ID"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        da.Fill(ds, strTableName)
        ' The filled table is registered under strTableName in the DataSet, so it is read back by
        ' that same name.
        dt = ds.Tables(strTableName)
        Dim i, k As Integer
        Dim dtrow() As System.Data.DataRow
        ' The first axis element's prefix is taken from the taxonomy; if strAxis1 has no taxonomy
        ' row, indexing (0) raises an error and the whole schedule is skipped through PROC_ERR.
        strPrefix = dtTaxonomyCost.Select("ElementName='" & strAxis1 & "'")(0)("Prefix")
        Dim strContext1 As String = ""
        For i = 0 To dt.Rows.Count - 1

            ' Cleared per row, so a context suffix from the previous row never reaches the next
            ' row's context builder.
            strContext1 = ""

            ' Only rows whose domain column ends with "Member" are tagged; a null is read as blank
            ' and skipped, so heading or total rows without a member name produce no facts.
            If IIf(IsDBNull(dt.Rows(i).Item("NatureOfRelatedPartyTransactionsDomain")), "", dt.Rows(i).Item("NatureOfRelatedPartyTransactionsDomain")).EndsWith("Member") Then
                strMemberName = dt.Rows(i).Item("NatureOfRelatedPartyTransactionsDomain")
                ' Asterisks are removed after the Member test, so the member name passed to the
                ' context builder carries no markers.
                strMemberName = strMemberName.Replace("*", "").Trim
                'Loop through each column Read column header
                If strConitionElement = "" OrElse IIf(IsDBNull(dt.Rows(i).Item(strConitionElement)), "", dt.Rows(i).Item(strConitionElement)) <> "" Then


                    ' Reached only when no condition column was given or the row's value in that
                    ' column is non-blank, e.g. rows without a value in the condition column are
                    ' left out entirely.
                    Dim strColumnName As String = ""
                    Dim strCompanyName As String
                    Dim strAuditorName As String
                    ' Every column, including ID and key columns, is tried as an element; columns
                    ' with no non-abstract taxonomy match fall out at the taxonomy lookup below.
                    For k = 0 To dt.Columns.Count - 1
                        blnWriteElement = False
                        strColumnName = ""
                        strtaxonomyElement = dt.Columns(k).ColumnName
                        ' Party and product names are re-read for each column and passed to every
                        ' context built for this row.
                        strCompanyName = dt.Rows(i).Item("NameOfRelatedParty").ToString
                        strAuditorName = dt.Rows(i).Item("NameOfProductOrService").ToString
                        strtaxonomyElement = strtaxonomyElement.Replace("*", "").Trim
                        ' Period suffixes are stripped by their exact lengths: "-Opening" and
                        ' "-Closing" are 8 characters, "-Brought Forward" 16, "-Carried to Balance
                        ' Sheet" 25, e.g. "Revenue-Opening" becomes "Revenue". strtaxonomyElement
                        ' keeps the full header for reading the cell and choosing the period.
                        If strtaxonomyElement.EndsWith("-Opening") Then
                            strColumnName = strtaxonomyElement.Substring(0, strtaxonomyElement.Length - 8)

                        ElseIf strtaxonomyElement.EndsWith("-Closing") Then
                            strColumnName = strtaxonomyElement.Substring(0, strtaxonomyElement.Length - 8)

                        ElseIf strtaxonomyElement.EndsWith("-Brought Forward") Then
                            strColumnName = strtaxonomyElement.Substring(0, strtaxonomyElement.Length - 16)
                        ElseIf strtaxonomyElement.EndsWith("-Carried to Balance Sheet") Then
                            strColumnName = strtaxonomyElement.Substring(0, strtaxonomyElement.Length - 25)
                        Else
                            strColumnName = strtaxonomyElement
                        End If

                        ' Renames older sheet headers to the element names the taxonomy uses, e.g.
                        ' a header "ExtraordinaryIncome" is looked up and written as
                        ' ExceptionalAndExtraOrdinaryIncome.
                        Select Case strColumnName
                            Case "CETACodeOfManufacturedProduct"
                                strColumnName = "CTACodeOfManufacturedProduct"
                            Case "SubheadingOfCETACode"
                                strColumnName = "SubheadingOfCTACode"
                            Case "TotalRevenueAsPerFinancialAccounts"
                                strColumnName = "RevenueAsPerFinancialAccounts"
                            Case "ExtraordinaryIncome"
                                strColumnName = "ExceptionalAndExtraOrdinaryIncome"
                            Case "TotalRevenueIncludingExtraordinaryIncome"
                                strColumnName = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome"
                            Case "ProductionAsPerExciseRecords"
                                strColumnName = "ProductionAsPerExciseOrGSTRecords"
                            Case "ServicesProvidedAsPerServiceTaxRecords"
                                strColumnName = "ServicesProvidedAsPerServiceTaxOrGSTRecords"
                            Case "ExciseAndOtherDutiesOfCompany"
                                strColumnName = "TaxesAndOtherDutiesOfCompany"
                            Case "SRNNumberOfForm23CFormCRA2"
                                strColumnName = "SRNNumberOfFormCRA2"
                            ' The columns handled by Continue For are never tagged from this
                            ' schedule, whatever their value.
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


                        'Find Element is there any data if ther in Sheet
                        dtrow = dtTaxonomyCost.Select("ElementName ='" & strColumnName & "'")
                        ' A column with no taxonomy row is not an element and is ignored silently.
                        If dtrow.Length <> 0 Then

                            strElementPrefix = dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("Prefix")
                            ' Abstract elements are headings in the taxonomy and never carry a
                            ' value, so they are not written.
                            If dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("Abstract").ToString.ToLower <> "true" Then
                                'Write it now

                                'CHEK VALUE OR MANDATORY AND NO NEED TO WRITE ELEMENT IF THE VALUE OF THAT ELEMENT IS BLANK OR ZERO FOR THAT MEMBER
                                If dtMandatoryCost.Select("ElementName='" & strColumnName & "'").Length > 0 Then
                                    ' A mandatory element is written even when blank or zero,
                                    ' except for the CIN and PAN override further down.
                                    blnWriteElement = True
                                End If
                                If blnWriteElement = False Then
                                    ' For optional elements a null or blank cell means no fact.
                                    If IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement)) <> "" Then
                                        Select Case dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                                ' Numeric types are written only when Val gives a
                                                ' non-zero number, so "0" or non-numeric text is
                                                ' dropped; any other type is written whenever the
                                                ' cell is non-blank.
                                                If Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement))) <> 0 Then
                                                    blnWriteElement = True
                                                End If
                                            Case Else
                                                blnWriteElement = True
                                        End Select
                                    End If
                                End If

                                ' CIN and PAN are never forced out by the mandatory rule: when
                                ' their cell is blank they are suppressed even if listed as
                                ' mandatory.
                                If strColumnName <> "CINOfRelatedParty" AndAlso strColumnName <> "PermanentAccountNumberOfRelatedParty" Then
                                    Select Case strColumnName
                                        Case "NatureOfRelatedPartyTransactionsDomain"
                                            ' The domain column supplies the member for the
                                            ' context and is never a fact itself.
                                            blnWriteElement = False
                                        Case "DifferenceBetweenAverageTransferPriceAndAverageNormalPrice"
                                            ' The difference is written when either average price
                                            ' is non-zero, even if the difference itself is zero,
                                            ' e.g. transfer 100 and normal 100 still give a fact
                                            ' of 0.
                                            If (Val(IIf(IsDBNull(dt.Rows(i).Item("AverageTransferPriceOfRelatedPartyTransaction")), "", dt.Rows(i).Item("AverageTransferPriceOfRelatedPartyTransaction"))) <> 0) Or (Val(IIf(IsDBNull(dt.Rows(i).Item("AverageNormalPriceOfRelatedPartyTransaction")), "", dt.Rows(i).Item("AverageNormalPriceOfRelatedPartyTransaction"))) <> 0) Then
                                                blnWriteElement = True
                                            End If
                                    End Select
                                ElseIf IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement)) = "" Then
                                    blnWriteElement = False
                                End If
                                'Write Element

                                If blnWriteElement = True Then
                                    ' The tag counter advances before the duplicate check below,
                                    ' so a skipped duplicate leaves that TAG number unused.
                                    lnTAG = lnTAG + 1
                                    Dim strContextref As String = ""
                                    Dim blnUseOnlyInstanceContexts As Boolean = False
                                    ' The period comes from the last four characters of
                                    ' strYearDetail. For a year detail ending "2024", duration
                                    ' facts get "D2024-" plus the context suffix.
                                    If dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("PeriodType") = "duration" Then
                                        If blnUseOnlyInstanceContexts Then
                                            CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                            strContextref = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                        Else
                                            ' The row number i + 1 and the member, axes and party
                                            ' names go to the context builder together with
                                            ' strContext1; the contextRef is then formed from
                                            ' whatever strContext1 holds after the call.
                                            CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContext1, textWriter, strMemberName, strPrefix, strAxis1, "", strAxis2, "", strAxis3, strMemberName, (i + 1).ToString, "", False, "", strCompanyName, strAuditorName)
                                            strContextref = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContext1
                                        End If

                                    ElseIf dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("PeriodType") = "instant" Then
                                        ' Opening and brought-forward values are instants at the
                                        ' previous year end, so a year detail ending "2024" gives
                                        ' "I2023"; a year that is not numeric makes CDbl fail and
                                        ' goes to PROC_ERR.
                                        If strtaxonomyElement.EndsWith("-Opening") Or strtaxonomyElement.EndsWith("-Brought Forward") Then


                                            If blnUseOnlyInstanceContexts Then


                                                CreateContextReferenceCYPY("I", Val((CDbl(Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString, textWriter)
                                                strContextref = "I" & Val((CDbl(Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString
                                            Else
                                                CreateContextReferenceNew("I", Val((CDbl(Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString, strTableName, strContext1, textWriter, strMemberName, strPrefix, strAxis1, "", strAxis2, "", strAxis3, strMemberName, (i + 1).ToString, "", False, "", strCompanyName, strAuditorName)

                                                strContextref = "I" & Val((CDbl(Microsoft.VisualBasic.Right(strYearDetail, 4)) - 1)).ToString & "-" & strContext1
                                            End If
                                        Else

                                            If blnUseOnlyInstanceContexts Then

                                                CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                                strContextref = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                            Else
                                                ' Closing, carried-forward and unsuffixed instant
                                                ' values use the current year, e.g. "I2024-" plus
                                                ' the suffix.
                                                CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContext1, textWriter, strMemberName, strPrefix, strAxis1, "", strAxis2, "", strAxis3, strMemberName, (i + 1).ToString, "", False, "", strCompanyName, strAuditorName)
                                                strContextref = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContext1
                                            End If
                                        End If
                                    End If

                                    'Check Element is already tagged in same context 
                                    If dtElementTaging.Select("ElementName ='" & strColumnName & "' And ContextRefence ='" & strContextref & "'").Length > 0 Then

                                    Else
                                        ' The else branch runs only when this element and
                                        ' contextRef pair is not yet in dtElementTaging, which
                                        ' keeps XBRL from holding duplicate facts when the same
                                        ' column repeats across rows or calls.
                                        textWriter.WriteStartElement(strElementPrefix & ":" & strColumnName)
                                        ' The flag lets the error handler close this element if
                                        ' writing its content fails.
                                        blnElementOpen = True
                                        textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString())
                                        ' Monetary, integer and shares facts use the caller's
                                        ' decimals, percentages 4, decimals and pure 3, and
                                        ' per-share INF; other types get no decimals attribute.
                                        Select Case dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("DataType")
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
                                            Case Else

                                        End Select

                                        ' An empty contextRef, which happens only when the period
                                        ' type is neither duration nor instant, leaves the
                                        ' attribute off.
                                        If strContextref <> "" Then
                                            textWriter.WriteAttributeString("contextRef", strContextref)
                                        End If

                                        Select Case dtTaxonomyCost.Select("ElementName='" & strColumnName & "'")(0)("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                ' Monetary cells are scaled by ConvertToActualAmount
                                                ' using the form's rounding level, with null treated
                                                ' as 0.
                                                textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement)))))
                                            Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement))))
                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement))))
                                            Case "num:perShareItemType", "num:pershareitemtype"

                                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement))))

                                            Case "num:percentItemType", "num:percentitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                ' Percent cells are stored as whole percentages and
                                                ' written as fractions, e.g. 12.5 is written as
                                                ' 0.125 with unit Pure.
                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement))) * 0.01)
                                            Case "xbrli:pureItemType"
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement))) * 0.01)
                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Shares")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), 0, dt.Rows(i).Item(strtaxonomyElement))))
                                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                ' A blank date writes an empty element, which only
                                                ' happens for mandatory dates; otherwise the cell is
                                                ' parsed with CDate and written as yyyy-MM-dd.
                                                If IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement)) <> "" Then
                                                    textWriter.WriteString(CDate(CStr(dt.Rows(i).Item(strtaxonomyElement))).ToString("yyyy-MM-dd"))
                                                End If
                                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                Dim strBoolean As String
                                                ' "TRUE", "1", "YES" and "Y" in any case give true;
                                                ' any other value, blank included, is written as
                                                ' false.
                                                Dim strelement As String = UCase(CStr(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement))).Trim)
                                                If strelement = "TRUE" OrElse strelement = "1" OrElse strelement = "YES" OrElse strelement = "Y" Then
                                                    strBoolean = "true"
                                                Else
                                                    strBoolean = "false"
                                                End If
                                                textWriter.WriteString(strBoolean)

                                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"

                                                'Add Code to Write Disclosure
                                                If IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement)).ToString.StartsWith("{\") Then
                                                    ' Values starting with "{\" are loaded as RTF into
                                                    ' the rich text control, and anything else is loaded
                                                    ' as plain text, so both kinds are available as Rtf
                                                    ' for conversion.
                                                    rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement))

                                                Else
                                                    rDisclosure.Text = IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement))
                                                End If
                                                ' A disclosure whose visible text is blank writes an
                                                ' empty element.
                                                If rDisclosure.Text.Trim <> "" Then


                                                    ' The first conversion honours the border and
                                                    ' without-Word options from the form checkboxes.
                                                    Dim CleanHtml1 As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                    If CleanHtml1 = "" Then
                                                        ' When the first conversion returns nothing, the RTF
                                                        ' is converted by RTFtoHTML to a temporary file and
                                                        ' loaded in a hidden browser, and its document text
                                                        ' becomes the fact.
                                                        Dim myBrowser As New WebBrowser ' Declare the webbrowser component
                                                        Dim objrtf2html As New RTFtoHTML
                                                        objrtf2html.rtf = rDisclosure.Rtf
                                                        ' lnDisclosure makes each temporary file name
                                                        ' distinct and is advanced only after the browser
                                                        ' has read the file.
                                                        System.IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objrtf2html.html)
                                                        myBrowser.Visible = False
                                                        myBrowser.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm") ' Navigate to a url
                                                        ' Application.DoEvents pumps messages so the browser
                                                        ' can finish loading; this loop blocks until
                                                        ' ReadyState reaches Complete.
                                                        While (myBrowser.ReadyState <> WebBrowserReadyState.Complete)
                                                            Application.DoEvents()
                                                        End While

                                                        ' WriteString escapes the markup, so the HTML is
                                                        ' stored as escaped text inside the text block fact.
                                                        textWriter.WriteString(myBrowser.DocumentText)
                                                        lnDisclosure = lnDisclosure + 1
                                                        myBrowser.Stop()
                                                        myBrowser.Dispose()
                                                    Else
                                                        ' If cleaning empties the HTML, the plain text of
                                                        ' the disclosure is written instead.
                                                        CleanHtml1 = CleanHtml(CleanHtml1, chkIncludeBorder.Checked)
                                                        'Some time due to error System.NullReferenceException object reference not set object is nothing, If elment has null values Condition to tackle this particular issue.
                                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(CleanHtml1), rDisclosure.Text, CleanHtml1).ToString)
                                                    End If
                                                End If
                                            Case Else
                                                ' All other types, such as strings, are written
                                                ' trimmed after ReplaceSpecialCharacter, with null
                                                ' written as empty.
                                                textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(i).Item(strtaxonomyElement)), "", dt.Rows(i).Item(strtaxonomyElement))).Trim))
                                        End Select
                                        textWriter.WriteEndElement()
                                        blnElementOpen = False
                                        ' Recording the element, tag id, contextRef, table and
                                        ' company is what lets the duplicate check skip the same
                                        ' fact later, in this call or in others sharing
                                        ' dtElementTaging.
                                        drnewrowTagging = dtElementTaging.NewRow
                                        drnewrowTagging.Item("ElementName") = strColumnName
                                        drnewrowTagging.Item("TAGName") = "TAG" & lnTAG.ToString()
                                        drnewrowTagging.Item("ContextRefence") = strContextref
                                        drnewrowTagging.Item("TableName") = strTableName
                                        drnewrowTagging.Item("CompanyID") = intCompanyID
                                        dtElementTaging.Rows.Add(drnewrowTagging)
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Next

PROC_EXIT:
        Exit Sub

' Reports the error, closes a half-written element so the writer's nesting stays balanced, and
' abandons the rest of this table.
PROC_ERR:
        MsgBox(Err.Description)
        If blnElementOpen = True Then
            'Close Business Tag
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume PROC_EXIT clears the error state and leaves the sub, so the caller continues with
        ' its next schedule.
        Resume PROC_EXIT

    End Sub
#End Region
End Class
