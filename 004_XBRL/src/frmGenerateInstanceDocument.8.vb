' Writes the current-year and prior-year facts for one taxonomy element into an XBRL instance
' document that is being built with an XmlTextWriter. The caller's element name may end in a
' suffix such as "-Opening" or "-Closing". The suffix is stripped to find the element's row in
' dtTaxonomy, and it also decides which year an instant context uses. For each value that
' qualifies, the code picks a context id and usually calls CreateContextReferenceCYPY with the
' writer before opening the fact element. It then writes the id, decimals, contextRef and unitRef
' attributes according to the element's data type, followed by the value itself, and records the
' fact's TAG id in dtElementTaging. The caller's lnTAG counter and DRALETIX.lnDisclosure both
' advance as facts and temporary disclosure files are written, so every call for one document must
' share the same counter.
Imports System.IO
Imports System.Xml

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits at most one current-year fact and one prior-year fact per call. strCY and strPY arrive
    ''' as raw strings and are interpreted according to the element's DataType. lnTAG is passed
    ''' ByRef, so the caller sees each increment. For example, entering with lnTAG = 41 and writing
    ''' both years produces TAG42 and TAG43, and the caller's lnTAG is 43 on return.
    ''' strInstanceDurationName only affects current-year duration contexts.
    ''' </summary>
    Private Sub WriteTaxonomyElement(ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strElementName As String, ByVal strCY As String, ByVal strPY As String, Optional ByVal strInstanceDurationName As String = "")
        ' Set to True between WriteStartElement and WriteEndElement. If an error occurs while it
        ' is set, the handler at L1 closes the half-written fact element, so the writer's element
        ' nesting stays balanced for the rest of the document.
        Dim blnElementWriting As Boolean
        ' Any runtime error in the rest of the method jumps to L1 and then leaves the method.
        ' Examples are a missing taxonomy row, a date that CDate cannot parse, or a missing Temp
        ' folder. A failure while writing the current-year fact therefore also skips the
        ' prior-year fact.
        On Error GoTo L1
        ' True when the element appears in dtMandatory. It opens the second and fifth branches
        ' below, which can write a fact even when its value is zero or non-numeric.
        Dim blnUsedInMaster As Boolean = False

        ' Clears the status line. Only the first current-year branch sets it again, so a call that
        ' writes nothing, or writes only through the other branches, leaves it empty.
        lblStatus2.Text = ""

        Dim strMasterElementName As String
        Dim strTaxonomynamespace As String
        Dim strContext As String
        Dim drTag As DataRow

        ' Strips a known suffix so that the lookup uses the bare taxonomy name. The stripped
        ' length equals the suffix length: 8 characters for "-Opening" and "-Closing", 16 for
        ' "-Brought Forward" and 25 for "-Carried to Balance Sheet". For example,
        ' "ProfitLoss-Closing" becomes "ProfitLoss". The original strElementName is kept and
        ' checked again later to choose context years.
        If strElementName.EndsWith("-Opening") Then
            strMasterElementName = strElementName.Substring(0, strElementName.Length - 8)
        ElseIf strElementName.EndsWith("-Closing") Then
            strMasterElementName = strElementName.Substring(0, strElementName.Length - 8)
        ElseIf strElementName.EndsWith("-Brought Forward") Then
            ' "-Brought Forward" and "-Carried to Balance Sheet" only affect the name lookup.
            ' Later context choices test for "-Opening" and "-Closing" only, so these two suffixes
            ' get the same contexts as an unsuffixed element.
            strMasterElementName = strElementName.Substring(0, strElementName.Length - 16)
        ElseIf strElementName.EndsWith("-Carried to Balance Sheet") Then
            strMasterElementName = strElementName.Substring(0, strElementName.Length - 25)
        Else
            strMasterElementName = strElementName
        End If

        ' Takes the first dtTaxonomy row whose ElementName matches. If no row matches, indexing
        ' (0) raises an error and control passes to L1 before anything is written. Every later
        ' dtTaxonomy.Select in this method repeats the same lookup.
        strTaxonomynamespace = dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("Prefix")

        ' An empty prefix only shows the element name in a message box. Execution continues, so
        ' the fact is still written with a name that starts with ":".
        If strTaxonomynamespace = "" Then
            MsgBox(strMasterElementName)
        End If
        ' Exits before any counter changes or writes in two cases. The first is a standalone
        ' report whose element DRALETIX.ISConsolidated reports as consolidated. The second is an
        ' element whose Abstract column reads "true" in any letter case. OrElse means the Abstract
        ' lookup only runs when the first test is False.
        If (DRALETIX.intNatureOfReport = enumNatureOfReport.Standalone And DRALETIX.ISConsolidated(strMasterElementName) = True) OrElse dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("Abstract").ToString.ToLower = "true" Then
            Exit Sub
        End If

        ' Membership in dtMandatory is decided only by the bare element name, so every suffixed
        ' variant of a mandatory element counts as mandatory too.
        If dtMandatory.Select("ElementName='" & strMasterElementName & "'").Length > 0 Then
            'check not used primary element with nature of report=2 ( original and revised)
            blnUsedInMaster = True
        End If

        ' The three current-year branches are tried in order. A nonzero Val comes first, then
        ' mandatory elements, then any non-empty string other than "0". Val reads only the leading
        ' number, so "1500" and "2024-03-31" (read as 2024) take this branch, while "Yes", "abc"
        ' and "0.00" give 0 and fall through.
        If Val(strCY) <> 0 Then
            strContext = ""
            ' The counter is advanced before the element is written. If writing fails later, the
            ' handler does not roll it back, so that id number is never used.
            lnTAG = lnTAG + 1
            ' Duration elements get a "D" context and instant elements get an "I" context. A
            ' PeriodType matching neither leaves strContext empty, and no contextRef attribute is
            ' written for the fact.
            If dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "duration" Then
                ' When the caller names an instance duration, the context id gets that name as a
                ' suffix. With strFY ending "2024" and the name "Q1", the id is "D2024-Q1". No
                ' CreateContextReferenceCYPY call is made here for that id.
                If strInstanceDurationName <> "" Then
                    strContext = "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName
                Else
                    ' Right(strFY, 4) takes the last four characters of the financial-year string,
                    ' so an strFY ending in "2024" yields context "D2024". The writer is handed
                    ' over before WriteStartElement, so anything the helper writes lands before
                    ' the fact element, not inside it.
                    CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                    strContext = "D" & Microsoft.VisualBasic.Right(strFY, 4)
                End If
            ElseIf dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "instant" Then
                ' An opening balance belongs to the start of the current year. It is therefore
                ' tagged with the instant at the end of the previous year: strPreviousYear ending
                ' "2023" gives "I2023".
                If strElementName.EndsWith("-Opening") Then
                    CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                    strContext = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                ElseIf strElementName.EndsWith("-Closing") Then
                    ' Closing balances and plain instant elements resolve to the same current-year
                    ' instant context, "I" followed by the last four characters of strFY.
                    CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                    strContext = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                Else
                    CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                    strContext = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                End If
            End If

            ' The qualified element name is the taxonomy prefix, a colon and the bare element
            ' name. The suffixed caller name is never used in the output.
            textWriter.WriteStartElement(strTaxonomynamespace & ":" & strMasterElementName)
            blnElementWriting = True

            ' Updates the label and pumps the message loop so the form repaints during a long
            ' generation. Because DoEvents runs other queued UI events, they run while this
            ' element is still open on the writer.
            lblStatus2.Text = "Writing Taxonomy Element : " & strMasterElementName
            Application.DoEvents()
            ' Ids come out as "TAG" plus the counter, for example TAG42. They are unique within
            ' the document only while every call shares the same lnTAG variable.
            textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
            ' The decimals attribute depends on the data type. Monetary and shares items use the
            ' caller's strDecimals, percent items use "4", decimal and pure items use "2", and
            ' per-share items use "INF". Dates, text blocks, booleans and other non-numeric types
            ' get no decimals attribute. Both spellings of each type name are listed because
            ' Select Case compares strings case-sensitively.
            Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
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
                Case Else
                    'Do Nothing
            End Select

            ' The contextRef attribute is written only when a period type was recognised above.
            If strContext <> "" Then
                textWriter.WriteAttributeString("contextRef", strContext)
            End If
            ' The unit and value are written from the same DataType. Monetary and decimal items
            ' use unit INR, per-share items INRPerShare, percent and pure items Pure, and shares
            ' items Shares. Every other type gets no unitRef.
            Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                    textWriter.WriteAttributeString("unitRef", "INR")
                    ' Monetary amounts go through ConvertToActualAmount with the company rounding
                    ' level, which is applied to the numeric value of strCY.
                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strCY)))
                Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                    textWriter.WriteAttributeString("unitRef", "INR")
                    ' Decimal and per-share values are written as the number Val read, converted
                    ' back to text. For example, "12.50" is written as "12.5".
                    textWriter.WriteString(Val(strCY))
                Case "num:perShareItemType", "num:pershareitemtype"
                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                    textWriter.WriteString(Val(strCY))
                Case "num:percentItemType", "num:percentitemtype"
                    textWriter.WriteAttributeString("unitRef", "Pure")
                    ' Percent and pure inputs are treated as whole percentages and scaled by 0.01.
                    ' FormatNumber then gives six digits after the point, a leading zero, no
                    ' parentheses and no digit grouping. For example, "12.5" becomes "0.125000".
                    textWriter.WriteString(FormatNumber((Val(strCY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                Case "xbrli:pureItemType", "xbrli:pureitemtype"
                    textWriter.WriteAttributeString("unitRef", "Pure")
                    textWriter.WriteString(FormatNumber((Val(strCY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                    textWriter.WriteAttributeString("unitRef", "Shares")
                    textWriter.WriteString(Val(strCY))
                Case "xbrli:dateItemType", "xbrli:dateitemtype"
                    ' CDate parses strCY using the current culture, and the result is written as
                    ' ISO yyyy-MM-dd. For example, "31/03/2024" under a day-first culture becomes
                    ' "2024-03-31". A string CDate cannot parse raises an error and goes to L1.
                    textWriter.WriteString(CDate(strCY).ToString("yyyy-MM-dd"))
                Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                    'CY
                    Dim wb As WebBrowser

                    ' A value that starts with "{\" is loaded as RTF. Anything else is loaded as
                    ' plain text, so later code can always read both the Rtf and Text forms from
                    ' the rDisclosure control.
                    If strCY.StartsWith("{\") Then
                        'rich text format
                        rDisclosure.Rtf = strCY                                     'copying RTF in rich text control
                    Else
                        rDisclosure.Text = strCY
                    End If

                    ' If the disclosure has no visible text after trimming, no content is written,
                    ' but the fact element is still opened and closed.
                    If rDisclosure.Text.Trim <> "" Then

                        ' "NA" in any letter case is written as the trimmed plain text, without an
                        ' HTML conversion.
                        If rDisclosure.Text.Trim.ToUpper = "NA" Then
                            textWriter.WriteString(rDisclosure.Text.Trim)
                        Else
                            ' The trimmed RTF is passed to the converter along with the two
                            ' checkbox settings. An empty result sends the code down the fallback
                            ' path below.
                            Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                            strHTML = strHTML.Trim
                            ' Fallback path. RTFtoHTML produces HTML, which is saved under Temp as
                            ' TPDisclosureCY plus the disclosure counter. The file is then loaded
                            ' into a hidden WebBrowser, and its rendered document text is what
                            ' gets written. The Temp folder under the startup path must already
                            ' exist, or File.WriteAllText fails and the handler at L1 runs.
                            If strHTML = "" Then
                                Dim objRTFTOHTML As New RTFtoHTML
                                objRTFTOHTML.rtf = rDisclosure.Rtf
                                File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFTOHTML.html)
                                wb = New WebBrowser
                                wb.Visible = False
                                wb.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                ' Blocks until the browser finishes loading. DoEvents keeps the
                                ' message loop running, which the WebBrowser needs to reach
                                ' Complete. There is no timeout, so a load that never completes
                                ' keeps the loop spinning.
                                While (wb.ReadyState <> WebBrowserReadyState.Complete)
                                    Application.DoEvents()
                                End While

                                ' XmlTextWriter.WriteString escapes markup characters such as "<"
                                ' and "&". The HTML is therefore stored as escaped text content of
                                ' the fact, not as child XML elements.
                                textWriter.WriteString(wb.DocumentText)
                                ' Advancing the shared counter gives the next fallback file a new
                                ' name within this run.
                                DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                wb.Stop()
                                wb.Dispose()
                            Else
                                strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                ' If CleanHtml returns null or empty, the plain text of the
                                ' disclosure is written instead. IIf evaluates both arguments
                                ' before choosing.
                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                            End If
                        End If
                    End If
                Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                    ' UCase normalises the input before comparison. "TRUE", "1", "YES" and "Y"
                    ' become "true", so "yes" and "y" are accepted. Every other value, including
                    ' the empty string, becomes "false".
                    Dim strValue As String = UCase(strCY)
                    Dim _bolconvertedValue As String
                    If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" OrElse strValue = "True" OrElse strValue = "Yes" Then
                        _bolconvertedValue = "true"
                    Else
                        _bolconvertedValue = "false"
                    End If
                    textWriter.WriteString(_bolconvertedValue)
                Case Else
                    ' Any type not listed above is written as text after passing through
                    ' ReplaceSpecialCharacter.
                    textWriter.WriteString(ReplaceSpecialCharacter(strCY))
            End Select

            ' Closing the element here, before clearing the flag, means the error handler only
            ' closes an element that is still open.
            textWriter.WriteEndElement()
            blnElementWriting = False
            ' Each written fact adds one row to dtElementTaging. The row links the bare element
            ' name to its TAG id, context id and DRALETIX.intCompanyID, so the table holds one row
            ' per fact in the order they were written.
            drTag = dtElementTaging.NewRow
            With drTag
                .Item("ElementName") = strMasterElementName
                .Item("TAGName") = "TAG" & lnTAG.ToString
                .Item("ContextRefence") = strContext
                .Item("CompanyID") = DRALETIX.intCompanyID
                dtElementTaging.Rows.Add(drTag)
            End With
        ElseIf blnUsedInMaster Then
            'check not used primary element with nature of report=2 ( original and revised)
            'element should not writer
            Dim strDatatype As String
            strDatatype = dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
            ' This branch is reached only when Val(strCY) is 0. It writes nothing when strCY is
            ' empty and the type is not one of the five numeric types checked. Otherwise it writes
            ' a fact, so an empty monetary value is written as a zero amount and a non-numeric
            ' text such as "Yes" is written in full. The comparisons lowercase both sides, so the
            ' type name's letter case does not matter here.
            If (strCY = "" And strDatatype.ToLower <> "xbrli:monetaryItemType".ToLower And strDatatype.ToLower <> "num:percentItemType".ToLower And strDatatype.ToLower <> "xbrli:decimalItemType".ToLower And strDatatype.ToLower <> "num:perShareItemType".ToLower And strDatatype.ToLower() <> "xbrli:sharesItemType".ToLower()) Then
            Else
                ' From here the steps match the first branch for a mandatory element: advance the
                ' counter, choose the context, then write the attributes and value. One difference
                ' is that this branch does not update the status label.
                lnTAG = lnTAG + 1
                strContext = ""
                If dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "duration" Then

                    ' The test is the reverse of the first branch, with the same outcome. An empty
                    ' duration name creates and uses "D" plus the year, and a non-empty name gives
                    ' "D" plus the year, "-" and the name, without creating a context.
                    If strInstanceDurationName = "" Then
                        CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                        strContext = "D" & Microsoft.VisualBasic.Right(strFY, 4)
                    Else
                        strContext = "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName
                    End If
                ElseIf dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "instant" Then
                    ' The instant year rule is the same as in the first branch: "-Opening" uses
                    ' the end of the previous year, and everything else uses the current year.
                    If strElementName.EndsWith("-Opening") Then
                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                        strContext = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                    ElseIf strElementName.EndsWith("-Closing") Then
                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                        strContext = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                    Else
                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                        strContext = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                    End If
                End If
                textWriter.WriteStartElement(strTaxonomynamespace & ":" & strMasterElementName)
                blnElementWriting = True
                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                ' Same decimals mapping as the first branch, so mandatory zero-valued facts carry
                ' the same precision attributes as nonzero ones.
                Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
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
                    Case Else
                        'Do Nothing
                End Select

                If strContext <> "" Then
                    textWriter.WriteAttributeString("contextRef", strContext)
                End If
                ' Same unit and value mapping as the first branch. For example, a mandatory
                ' monetary element with strCY "" reaches ConvertToActualAmount with Val("") = 0.
                Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strCY)))
                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(strCY))
                    Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                        textWriter.WriteString(Val(strCY))
                    Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber((Val(strCY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                    Case "xbrli:pureItemType", "xbrli:pureitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber((Val(strCY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("unitRef", "Shares")
                        textWriter.WriteString(Val(strCY))
                    Case "xbrli:dateItemType", "xbrli:dateitemtype"
                        textWriter.WriteString(CDate(strCY).ToString("yyyy-MM-dd"))
                    Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                        'CY
                        Dim wb As WebBrowser

                        ' The text-block handling matches the first branch. It loads RTF or plain
                        ' text, writes "NA" as is, converts to HTML, or falls back to a temporary
                        ' file read back through a hidden WebBrowser.
                        If strCY.StartsWith("{\") Then
                            'rich text format
                            rDisclosure.Rtf = strCY                                     'copying RTF in rich text control
                        Else
                            rDisclosure.Text = strCY
                        End If

                        If rDisclosure.Text.Trim <> "" Then

                            If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                textWriter.WriteString(rDisclosure.Text.Trim)
                            Else
                                Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                                strHTML = strHTML.Trim
                                If strHTML = "" Then
                                    Dim objRTFTOHTML As New RTFtoHTML
                                    objRTFTOHTML.rtf = rDisclosure.Rtf
                                    ' Current-year fallback files use the TPDisclosureCY prefix.
                                    ' They share the DRALETIX.lnDisclosure sequence with the
                                    ' prior-year TPDisclosurePY files.
                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFTOHTML.html)
                                    wb = New WebBrowser
                                    wb.Visible = False
                                    wb.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                    While (wb.ReadyState <> WebBrowserReadyState.Complete)
                                        Application.DoEvents()
                                    End While

                                    textWriter.WriteString(wb.DocumentText)
                                    DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                    wb.Stop()
                                    wb.Dispose()
                                Else
                                    strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                End If
                            End If
                        End If
                    Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                        Dim strValue As String = UCase(strCY)
                        Dim _bolconvertedValue As String
                        ' Same boolean normalisation as the first branch: only TRUE, 1, YES and Y,
                        ' in any case, become "true".
                        If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" OrElse strValue = "True" OrElse strValue = "Yes" Then
                            _bolconvertedValue = "true"
                        Else
                            _bolconvertedValue = "false"
                        End If
                        textWriter.WriteString(_bolconvertedValue)
                    Case Else
                        textWriter.WriteString(ReplaceSpecialCharacter(strCY))
                End Select

                textWriter.WriteEndElement()
                blnElementWriting = False
                ' Mandatory zero-valued facts are recorded in dtElementTaging just like nonzero
                ' ones.
                drTag = dtElementTaging.NewRow
                With drTag
                    .Item("ElementName") = strMasterElementName
                    .Item("TAGName") = "TAG" & lnTAG.ToString
                    .Item("ContextRefence") = strContext
                    .Item("CompanyID") = DRALETIX.intCompanyID
                    dtElementTaging.Rows.Add(drTag)
                End With
            End If
        ElseIf (strCY.ToString() <> "" And strCY.ToString() <> "0") Then
            ' Third branch, for elements that are not mandatory and have a non-numeric, non-empty
            ' value other than "0". Monetary, percent and decimal types are skipped entirely, so a
            ' text such as "0.00" or "n/a" for an amount writes nothing. Dates, text blocks,
            ' booleans, shares and other types are still written.
            Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype"
                    'Do Nothing
                Case Else
                    ' The counter advances only inside the Case Else, so a skipped numeric type
                    ' leaves lnTAG unchanged.
                    lnTAG = lnTAG + 1
                    strContext = ""

                    ' Context selection is the same as in the first two branches, including the
                    ' instance duration name and the "-Opening" previous-year instant.
                    If dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "duration" Then
                        If strInstanceDurationName = "" Then
                            CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                            strContext = "D" & Microsoft.VisualBasic.Right(strFY, 4)
                        Else
                            strContext = "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName
                        End If
                    ElseIf dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "instant" Then
                        If strElementName.EndsWith("-Opening") Then
                            CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                            strContext = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                        ElseIf strElementName.EndsWith("-Closing") Then
                            CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                            strContext = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                        Else
                            CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strFY, 4), textWriter)
                            strContext = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                        End If
                    End If
                    textWriter.WriteStartElement(strTaxonomynamespace & ":" & strMasterElementName)
                    blnElementWriting = True
                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                    ' Only pure, per-share and shares types get a decimals attribute here, because
                    ' the outer Select already skipped monetary, percent and decimal types.
                    Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                            textWriter.WriteAttributeString("decimals", "2")
                        Case "num:perShareItemType", "num:pershareitemtype"
                            textWriter.WriteAttributeString("decimals", "INF")
                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                            textWriter.WriteAttributeString("decimals", strDecimals)
                        Case Else
                            'Do Nothing
                    End Select

                    If strContext <> "" Then
                        textWriter.WriteAttributeString("contextRef", strContext)
                    End If
                    ' The unit and value mapping is shared with the first branch. Given the outer
                    ' filter, values that reach this point are non-zero-looking strings of the
                    ' remaining types.
                    Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                            textWriter.WriteAttributeString("unitRef", "INR")
                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strCY)))
                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                            textWriter.WriteAttributeString("unitRef", "INR")
                            textWriter.WriteString(Val(strCY))
                        Case "num:perShareItemType", "num:pershareitemtype"
                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                            textWriter.WriteString(Val(strCY))
                        Case "num:percentItemType", "num:percentitemtype"
                            textWriter.WriteAttributeString("unitRef", "Pure")
                            textWriter.WriteString(FormatNumber((Val(strCY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                            textWriter.WriteAttributeString("unitRef", "Pure")
                            textWriter.WriteString(FormatNumber((Val(strCY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                            textWriter.WriteAttributeString("unitRef", "Shares")
                            textWriter.WriteString(Val(strCY))
                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                            textWriter.WriteString(CDate(strCY).ToString("yyyy-MM-dd"))
                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                            'CY
                            Dim wb As WebBrowser

                            ' For a text block this branch is the usual route, because disclosure
                            ' text normally has no leading number and Val returns 0.
                            If strCY.StartsWith("{\") Then
                                'rich text format
                                rDisclosure.Rtf = strCY                                     'copying RTF in rich text control
                            Else
                                rDisclosure.Text = strCY
                            End If

                            If rDisclosure.Text.Trim <> "" Then

                                If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                    textWriter.WriteString(rDisclosure.Text.Trim)
                                Else
                                    Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                                    strHTML = strHTML.Trim
                                    If strHTML = "" Then
                                        Dim objRTFTOHTML As New RTFtoHTML
                                        objRTFTOHTML.rtf = rDisclosure.Rtf
                                        ' Same fallback as the other current-year branches. The
                                        ' file is named with TPDisclosureCY and the current
                                        ' DRALETIX.lnDisclosure, which is advanced after the text
                                        ' is written.
                                        File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFTOHTML.html)
                                        wb = New WebBrowser
                                        wb.Visible = False
                                        wb.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                        While (wb.ReadyState <> WebBrowserReadyState.Complete)
                                            Application.DoEvents()
                                        End While

                                        textWriter.WriteString(wb.DocumentText)
                                        DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                        wb.Stop()
                                        wb.Dispose()
                                    Else
                                        strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                    End If
                                End If
                            End If
                        ' A boolean such as "Yes" or "No" has Val 0, so non-mandatory boolean
                        ' facts are written through this branch.
                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                            Dim strValue As String = UCase(strCY)
                            Dim _bolconvertedValue As String
                            If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" OrElse strValue = "True" OrElse strValue = "Yes" Then
                                _bolconvertedValue = "true"
                            Else
                                _bolconvertedValue = "false"
                            End If
                            textWriter.WriteString(_bolconvertedValue)
                        Case Else
                            textWriter.WriteString(ReplaceSpecialCharacter(strCY))
                    End Select

                    textWriter.WriteEndElement()
                    blnElementWriting = False
                    ' Records the third-branch fact in dtElementTaging in the same form as the
                    ' first two branches.
                    drTag = dtElementTaging.NewRow
                    With drTag
                        .Item("ElementName") = strMasterElementName
                        .Item("TAGName") = "TAG" & lnTAG.ToString
                        .Item("ContextRefence") = strContext
                        .Item("CompanyID") = DRALETIX.intCompanyID
                        dtElementTaging.Rows.Add(drTag)
                    End With
            End Select

        End If

        ' The prior-year fact uses its own three-way chain, which runs after the current-year
        ' chain whatever happened there. "-Closing" elements never get a prior-year fact. For
        ' example, strPY "850" on "Cash-Closing" writes nothing for the prior year.
        If Val(strPY) <> 0 And Not strElementName.EndsWith("-Closing") Then
            lnTAG = lnTAG + 1
            strContext = ""
            ' Prior-year duration facts always use "D" plus the last four characters of
            ' strPreviousYear. strInstanceDurationName is not used for the prior year.
            If dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "duration" Then
                CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                strContext = "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
            ElseIf dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "instant" Then
                If strElementName.EndsWith("-Opening") Then
                    ' A prior-year opening balance sits one year earlier still.
                    ' Right(strPreviousYear, 4) minus 1 coerces the text to a number, so "2023"
                    ' gives 2022 and the context "I2022".
                    CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strPreviousYear, 4) - 1).ToString, textWriter)
                    strContext = "I" & Val(Microsoft.VisualBasic.Right(strPreviousYear, 4) - 1).ToString
                Else
                    ' Other instant elements, including "-Brought Forward" ones, use the
                    ' prior-year instant "I" plus the last four characters of strPreviousYear.
                    CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                    strContext = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                End If
            End If
            ' Opening the element with the same qualified name as the current-year fact makes the
            ' two facts differ only in id, context and value.
            textWriter.WriteStartElement(strTaxonomynamespace & ":" & strMasterElementName)
            blnElementWriting = True
            textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
            ' Same decimals mapping as for the current year, keyed on the taxonomy DataType.
            Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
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
                Case Else
                    'Do Nothing
            End Select

            If strContext <> "" Then
                textWriter.WriteAttributeString("contextRef", strContext)
            End If
            Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                    textWriter.WriteAttributeString("unitRef", "INR")
                    ' The prior-year amount uses the same company rounding level as the current
                    ' year.
                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strPY)))
                Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                    textWriter.WriteAttributeString("unitRef", "INR")
                    textWriter.WriteString(Val(strPY))
                Case "num:perShareItemType", "num:pershareitemtype"
                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                    textWriter.WriteString(Val(strPY))
                Case "num:percentItemType", "num:percentitemtype"
                    textWriter.WriteAttributeString("unitRef", "Pure")
                    textWriter.WriteString(FormatNumber((Val(strPY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                Case "xbrli:pureItemType", "xbrli:pureitemtype"
                    textWriter.WriteAttributeString("unitRef", "Pure")
                    textWriter.WriteString(FormatNumber((Val(strPY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                    textWriter.WriteAttributeString("unitRef", "Shares")
                    textWriter.WriteString(Val(strPY))
                Case "xbrli:dateItemType", "xbrli:dateitemtype"
                    ' Prior-year dates are parsed with CDate under the current culture, as for the
                    ' current year. A parse failure goes to L1 with the current-year fact already
                    ' written and recorded.
                    textWriter.WriteString(CDate(strPY).ToString("yyyy-MM-dd"))
                Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                    'PY
                    Dim wb As WebBrowser

                    ' Prior-year text blocks reuse the same rDisclosure control, replacing
                    ' whatever the current-year value loaded into it.
                    If strPY.StartsWith("{\") Then
                        'rich text format
                        rDisclosure.Rtf = strPY                                     'copying RTF in rich text control
                    Else
                        rDisclosure.Text = strPY
                    End If


                    If rDisclosure.Text.Trim <> "" Then

                        If rDisclosure.Text.Trim.ToUpper = "NA" Then
                            textWriter.WriteString(rDisclosure.Text.Trim)
                        Else
                            Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                            strHTML = strHTML.Trim
                            If strHTML = "" Then
                                Dim objRTFTOHTML As New RTFtoHTML
                                objRTFTOHTML.rtf = rDisclosure.Rtf
                                ' Prior-year fallback files use the TPDisclosurePY prefix with the
                                ' same shared counter. For example, a current-year fallback at
                                ' counter 3 followed by a prior-year fallback writes
                                ' TPDisclosureCY3.htm and TPDisclosurePY4.htm.
                                File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFTOHTML.html)
                                wb = New WebBrowser
                                wb.Visible = False
                                wb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                While (wb.ReadyState <> WebBrowserReadyState.Complete)
                                    Application.DoEvents()
                                End While
                                textWriter.WriteString(wb.DocumentText)
                                ' The counter is advanced only after the browser text has been
                                ' written, so a failure before this point leaves it unchanged.
                                DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                wb.Stop()
                                wb.Dispose()
                            Else
                                strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                            End If
                        End If
                    End If
                Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                    Dim strValue As String = UCase(strPY)
                    Dim _bolconvertedValue As String
                    ' Same boolean mapping as the current-year branches.
                    If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" OrElse strValue = "True" OrElse strValue = "Yes" Then
                        _bolconvertedValue = "true"
                    Else
                        _bolconvertedValue = "false"
                    End If
                    textWriter.WriteString(_bolconvertedValue)
                Case Else
                    ' Any other prior-year type is written after ReplaceSpecialCharacter, as for
                    ' the current year.
                    textWriter.WriteString(ReplaceSpecialCharacter(strPY))
            End Select

            textWriter.WriteEndElement()
            blnElementWriting = False

            ' Prior-year facts are recorded in the same table as current-year facts and are told
            ' apart only by their context id.
            drTag = dtElementTaging.NewRow
            With drTag
                .Item("ElementName") = strMasterElementName
                .Item("TAGName") = "TAG" & lnTAG.ToString
                .Item("ContextRefence") = strContext
                .Item("CompanyID") = DRALETIX.intCompanyID
                dtElementTaging.Rows.Add(drTag)
            End With
        ElseIf blnUsedInMaster = True And Not strMasterElementName = "NumberOfSubsidiaryCompanies" And Not strMasterElementName = "NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear" Then
            'check not used primary element with nature of report=2 ( original and revised)
            'element should writer
            Dim strDatatype As String
            ' This mandatory prior-year branch runs when Val(strPY) is 0 or the element is a
            ' "-Closing" one. NumberOfSubsidiaryCompanies and
            ' NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear never enter it. For those
            ' two, a zero or empty prior-year value writes nothing, and only a non-empty value
            ' other than "0" can still reach the last branch. The DataType is lowercased once
            ' here, so the comparisons below ignore letter case.
            strDatatype = dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType").ToString.ToLower
            ' Nothing is written for a "-Closing" element, or for an empty strPY whose type is not
            ' one of the five numeric types. Otherwise the fact is written. For example, a
            ' mandatory monetary element with strPY "" is written as a zero amount in the
            ' previous-year context.
            If (strPY = "" And strDatatype <> "xbrli:monetaryItemType".ToLower And strDatatype <> "num:percentItemType".ToLower And strDatatype <> "xbrli:decimalItemType".ToLower And strDatatype <> "num:perShareItemType".ToLower() And strDatatype <> "xbrli:sharesItemType".ToLower) OrElse strElementName.EndsWith("-Closing") Then
            Else
                ' The counter advances only once the fact will actually be written.
                lnTAG = lnTAG + 1
                strContext = ""
                If dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "duration" Then
                    CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                    strContext = "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                ElseIf dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "instant" Then
                    If strElementName.EndsWith("-Opening") Then
                        ' Uses the same opening-year rule as the first prior-year branch: "2023"
                        ' minus 1 gives "I2022".
                        CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strPreviousYear, 4) - 1).ToString, textWriter)
                        strContext = "I" & (Val(Microsoft.VisualBasic.Right(strPreviousYear, 4) - 1).ToString)
                    Else
                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                        strContext = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                    End If
                End If
                textWriter.WriteStartElement(strTaxonomynamespace & ":" & strMasterElementName)
                blnElementWriting = True
                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                ' Same decimals mapping as the other prior-year branch.
                Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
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
                    Case Else
                        'Do Nothing
                End Select

                If strContext <> "" Then
                    textWriter.WriteAttributeString("contextRef", strContext)
                End If
                Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        ' Empty or zero prior-year monetary values reach ConvertToActualAmount as
                        ' Val(strPY) = 0.
                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strPY)))
                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(strPY))
                    Case "num:perShareItemType", "num:pershareitemtype"
                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                        textWriter.WriteString(Val(strPY))
                    Case "num:percentItemType", "num:percentitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber((Val(strPY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                    Case "xbrli:pureItemType", "xbrli:pureitemtype"
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber((Val(strPY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                        textWriter.WriteAttributeString("unitRef", "Shares")
                        textWriter.WriteString(Val(strPY))
                    Case "xbrli:dateItemType", "xbrli:dateitemtype"
                        textWriter.WriteString(CDate(strPY).ToString("yyyy-MM-dd"))
                    Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                        'PY
                        Dim wb As WebBrowser
                        ' Same text-block sequence as above, applied to the prior-year value.
                        If strPY.StartsWith("{\") Then
                            'rich text format
                            rDisclosure.Rtf = strPY                                     'copying RTF in rich text control
                        Else
                            rDisclosure.Text = strPY
                        End If

                        If rDisclosure.Text.Trim <> "" Then

                            If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                textWriter.WriteString(rDisclosure.Text.Trim)
                            Else
                                Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                                strHTML = strHTML.Trim
                                If strHTML = "" Then
                                    Dim objRTFTOHTML As New RTFtoHTML
                                    objRTFTOHTML.rtf = rDisclosure.Rtf
                                    ' The TPDisclosurePY file name uses the shared counter value
                                    ' at this moment, and the counter is advanced after the
                                    ' browser text is written.
                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFTOHTML.html)
                                    wb = New WebBrowser
                                    wb.Visible = False
                                    wb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                    While (wb.ReadyState <> WebBrowserReadyState.Complete)
                                        Application.DoEvents()
                                    End While
                                    textWriter.WriteString(wb.DocumentText)
                                    DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                    wb.Stop()
                                    wb.Dispose()
                                Else
                                    strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                    ' Here an empty CleanHtml result falls back to the plain
                                    ' text, as in the current year.
                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                End If
                            End If
                        End If
                    Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                        Dim strValue As String = UCase(strPY)
                        Dim _bolconvertedValue As String
                        ' Same boolean mapping as the other branches.
                        If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" OrElse strValue = "True" OrElse strValue = "Yes" Then
                            _bolconvertedValue = "true"
                        Else
                            _bolconvertedValue = "false"
                        End If
                        textWriter.WriteString(_bolconvertedValue)
                    Case Else
                        textWriter.WriteString(ReplaceSpecialCharacter(strPY))
                End Select

                textWriter.WriteEndElement()
                blnElementWriting = False

                ' Records the mandatory prior-year fact in dtElementTaging with its prior-year
                ' context.
                drTag = dtElementTaging.NewRow
                With drTag
                    .Item("ElementName") = strMasterElementName
                    .Item("TAGName") = "TAG" & lnTAG.ToString
                    .Item("ContextRefence") = strContext
                    .Item("CompanyID") = DRALETIX.intCompanyID
                    dtElementTaging.Rows.Add(drTag)
                End With
            End If
        ElseIf (strPY.ToString() <> "" And strPY.ToString() <> "0") And Not strElementName.EndsWith("-Closing") Then
            ' Last prior-year branch, for elements that are not mandatory or are one of the two
            ' excluded names, with a non-empty, non-"0" value and no "-Closing" suffix. Monetary,
            ' percent and decimal types are skipped without advancing the counter.
            Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype"
                    'Do Nothing
                Case Else
                    lnTAG = lnTAG + 1
                    strContext = ""
                    ' This branch has no "-Opening" special case. An instant element always gets
                    ' "I" plus the last four characters of strPreviousYear, and a duration element
                    ' gets "D" plus the same year.
                    If dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                        strContext = "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                    ElseIf dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("PeriodType") = "instant" Then
                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strPreviousYear, 4), textWriter)
                        strContext = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                    End If
                    textWriter.WriteStartElement(strTaxonomynamespace & ":" & strMasterElementName)
                    blnElementWriting = True
                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                    ' As in the third branch, only pure, per-share and shares types get a decimals
                    ' attribute, because the outer Select has already removed the others.
                    Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                            textWriter.WriteAttributeString("decimals", "2")
                        Case "num:perShareItemType", "num:pershareitemtype"
                            textWriter.WriteAttributeString("decimals", "INF")
                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                            textWriter.WriteAttributeString("decimals", strDecimals)
                        Case Else
                            'Do Nothing
                    End Select

                    If strContext <> "" Then
                        textWriter.WriteAttributeString("contextRef", strContext)
                    End If
                    ' Same prior-year unit and value mapping as above.
                    Select Case dtTaxonomy.Select("ElementName='" & strMasterElementName & "'")(0)("DataType")
                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                            textWriter.WriteAttributeString("unitRef", "INR")
                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strPY)))
                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                            textWriter.WriteAttributeString("unitRef", "INR")
                            textWriter.WriteString(Val(strPY))
                        Case "num:perShareItemType", "num:pershareitemtype"
                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                            textWriter.WriteString(Val(strPY))
                        Case "num:percentItemType", "num:percentitemtype"
                            textWriter.WriteAttributeString("unitRef", "Pure")
                            textWriter.WriteString(FormatNumber((Val(strPY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                            textWriter.WriteAttributeString("unitRef", "Pure")
                            textWriter.WriteString(FormatNumber((Val(strPY) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                            textWriter.WriteAttributeString("unitRef", "Shares")
                            textWriter.WriteString(Val(strPY))
                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                            textWriter.WriteString(CDate(strPY).ToString("yyyy-MM-dd"))
                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                            'PY
                            Dim wb As WebBrowser

                            ' Non-numeric prior-year disclosures normally arrive here, because
                            ' their Val is 0.
                            If strPY.StartsWith("{\") Then
                                'rich text format
                                rDisclosure.Rtf = strPY                                     'copying RTF in rich text control
                            Else
                                rDisclosure.Text = strPY
                            End If


                            If rDisclosure.Text.Trim <> "" Then

                                If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                    textWriter.WriteString(rDisclosure.Text.Trim)
                                Else
                                    Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                                    strHTML = strHTML.Trim
                                    If strHTML = "" Then
                                        Dim objRTFTOHTML As New RTFtoHTML
                                        objRTFTOHTML.rtf = rDisclosure.Rtf
                                        ' Same prior-year fallback file naming and counter use as
                                        ' the other prior-year branch.
                                        File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & DRALETIX.lnDisclosure.ToString & ".htm", objRTFTOHTML.html)
                                        wb = New WebBrowser
                                        wb.Visible = False
                                        wb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                        While (wb.ReadyState <> WebBrowserReadyState.Complete)
                                            Application.DoEvents()
                                        End While
                                        textWriter.WriteString(wb.DocumentText)
                                        DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                        wb.Stop()
                                        wb.Dispose()
                                    Else
                                        strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)
                                        ' As in the other prior-year text branch, an empty
                                        ' CleanHtml result falls back to the plain text.
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                    End If
                                End If
                            End If
                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                            Dim strValue As String = UCase(strPY)
                            Dim _bolconvertedValue As String
                            ' Same boolean normalisation, applied to strPY.
                            If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" OrElse strValue = "True" OrElse strValue = "Yes" Then
                                _bolconvertedValue = "true"
                            Else
                                _bolconvertedValue = "false"
                            End If
                            textWriter.WriteString(_bolconvertedValue)
                        Case Else
                            textWriter.WriteString(ReplaceSpecialCharacter(strPY))
                    End Select

                    textWriter.WriteEndElement()
                    blnElementWriting = False
                    ' Records the last-branch prior-year fact in dtElementTaging in the same row
                    ' layout.
                    drTag = dtElementTaging.NewRow
                    With drTag
                        .Item("ElementName") = strMasterElementName
                        .Item("TAGName") = "TAG" & lnTAG.ToString
                        .Item("ContextRefence") = strContext
                        .Item("CompanyID") = DRALETIX.intCompanyID
                        dtElementTaging.Rows.Add(drTag)
                    End With
            End Select
        End If
' Normal and error paths both end here. Resume L0 in the handler lands on this label, which clears
' the error state and leaves the method.
L0:
        Exit Sub
' Error handler. The fact's id was already taken from lnTAG. No dtElementTaging row is added for
' the failed fact, and the rest of the call is abandoned.
L1:
        ' Closes the fact element that was open when the error occurred, so the writer's next
        ' element is not nested inside it. Content written before the error stays in that element.
        If blnElementWriting Then
            textWriter.WriteEndElement()
        End If
        ' Shows the element name as the caller passed it, including any suffix, together with
        ' Err.Description. Generation then continues with the caller's next element.
        MsgBox("There is some problem in writing the Element" & strElementName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and continues at L0, so the error does not reach the caller.
        Resume L0
    End Sub

End Class
