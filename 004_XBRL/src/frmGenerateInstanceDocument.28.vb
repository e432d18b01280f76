' Writes XBRL facts from a database table that holds one row per shareholder, share class and
' year. The rows are read for the current company, financial year and report type. Each column is
' mapped to a taxonomy element and filtered by rules for abstract, mandatory, empty and zero
' values. Each fact that passes gets a context built from the shareholder and share-class axes,
' and is written with its decimals, unit and formatted value. Written facts are numbered through
' the caller's lnTAG counter and recorded in dtElementTaging. The method also relies on the shared
' connection cnDraleTix, the rDisclosure control and the lnDisclosure file counter.
Imports System.Xml
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lnTAG is passed ByRef and goes up by one for each fact written, so TAG ids stay unique
    ''' across calls. The strYearDetail passed in is replaced by each row's YearDetail before any
    ''' use.
    ''' </summary>
    Private Sub WriteDisclosureOfShareholdingMoreThanFivePerCentInCompany(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, _
                                              ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional strConitionElement As String = "")


        ' Any runtime error jumps to the handler at the end, which closes a half-written element,
        ' reports the error and leaves the method, so the remaining rows and columns are not
        ' written.
        On Error GoTo Err

        Dim dtsGeneralInfo As New DataSet

        Dim dttGeneralInfo As New DataTable

        Dim bolStartElement As Boolean = False

        Dim strValue As String

        Dim strContextRef As String
        lblStatus2.Text = ""
        ' The shared connection is reopened only when closed or broken, so an already open
        ' connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The sort keeps output grouped by year, then by the number inside MemberName:
        ' "ShareHolder12Member" becomes 12, so member 2 sorts before member 10. A MemberName
        ' holding other text makes Convert fail, and the error handler takes over.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString() & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by YearDetail,Convert(int,Replace(Replace(MemberName,'ShareHolder',''),'Member','')),ClassesOfShareCapitalAxis"
        Dim daoleDB As New SqlDataAdapter(StrSql, cnDraleTix)
        ' A Nothing financial year is sent as an empty string, so the query matches no rows
        ' instead of failing on a null parameter.
        daoleDB.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The literal name "strTableName" is the key for both the fill and the lookup below, so
        ' the two must stay identical.
        daoleDB.Fill(dtsGeneralInfo, "strTableName")
        dttGeneralInfo = dtsGeneralInfo.Tables("strTableName")

        Dim drowDisclosure As DataRow

        Dim strContextValue, strColumnName, strColumnValue As String


        ' The shareholder axis and the share-class axis form the dimensional part of every context
        ' created below.
        Dim strAxisElement As String = "NameOfShareholderAxis"
        Dim strAxisMemberValue As String = "ClassesOfShareCapitalAxis"
        Dim strAxisMemberName As String
        Dim strElementName As String = ""
        Dim strElementPrefix As String
        Dim bolWriteDisclosure As Boolean
        Dim intColumnCounter As Integer
        Dim strDataType As Object
        ' Indexing (0) throws when the taxonomy lacks the axis, which sends control to the error
        ' handler.
        Dim strPrefix As String = DRALETIX.dtTaxonomy.Select("ElementName='NameOfShareholderAxis'")(0)("Prefix")
        Dim strElementDataType As Object
        ' An empty prefix only raises a message box; writing continues with that empty prefix.
        If strPrefix = "" Then
            MsgBox(strTableName)
        End If

        strContextRef = ""
        For intRowCounter As Integer = 0 To dttGeneralInfo.Rows.Count - 1
            ' MemberName identifies the shareholder member for the context; asterisks are removed
            ' before use.
            strColumnValue = dttGeneralInfo.Rows(intRowCounter)("MemberName")
            strYearDetail = dttGeneralInfo.Rows(intRowCounter)("YearDetail")
            strAxisMemberName = dttGeneralInfo.Rows(intRowCounter)("ClassesOfShareCapitalAxis")
            strColumnValue = strColumnValue.Replace("*", "").Trim
            If strConitionElement <> "" Then
                If IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strConitionElement)), "", dttGeneralInfo.Rows(intRowCounter)(strConitionElement)) <> "" Then
                End If

            End If
            ' Every column of the row is examined, including key columns such as CompanyID, which
            ' are dropped by the taxonomy check below.
            For intColumnCounter = 0 To dttGeneralInfo.Columns.Count - 1
                bolWriteDisclosure = False
                strElementName = ""
                strColumnName = dttGeneralInfo.Columns(intColumnCounter).ColumnName
                strColumnName = strColumnName.Replace("*", "").Trim

                ' Period suffixes are stripped to get the element name: "-Opening" and "-Closing"
                ' are 8 characters, "-Brought Forward" 16 and "-Carried to Balance Sheet" 25. For
                ' example "NumberOfSharesHeldInCompany-Closing" becomes
                ' "NumberOfSharesHeldInCompany".
                If strColumnName.EndsWith("-Opening") Then
                    strElementName = strColumnName.Substring(0, strColumnName.Length - 8)
                ElseIf strColumnName.EndsWith("-Closing") Then
                    strElementName = strColumnName.Substring(0, strColumnName.Length - 8)
                ElseIf strColumnName.EndsWith("-Brought Forward") Then
                    strElementName = strColumnName.Substring(0, strColumnName.Length - 16)
                ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                    strElementName = strColumnName.Substring(0, strColumnName.Length - 25)
                Else
                    strElementName = strColumnName
                End If
                ' Columns with no matching taxonomy element are skipped. The name is placed inside
                ' the filter text, so it must not contain a quote.
                If DRALETIX.dtTaxonomy.Select("ElementName ='" & strElementName & "'").Length = 0 Then
                    Continue For
                End If
                strElementPrefix = DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Prefix")
                If strElementPrefix = "" Then
                    MsgBox(strElementName)
                End If
                ' Abstract elements are headings only and carry no fact value.
                If DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Abstract").ToString.ToLower = "true" Then
                    Continue For
                End If

                ' Listed mandatory elements are marked for writing whatever their value, though
                ' the Select Case below can still override this.
                If DRALETIX.dtMandatory.Select("ElementName='" & strElementName & "'").Length > 0 Then
                    bolWriteDisclosure = True
                End If
                If Not bolWriteDisclosure Then
                    ' A non-mandatory element is written only when its value is non-empty and, for
                    ' numeric types, when Val gives a non-zero number. So "0" or "abc" is skipped,
                    ' while any non-empty text value is kept.
                    If IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName)) <> "" Then
                        strElementDataType = DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                        If strElementDataType = "xbrli:monetaryItemType" OrElse strElementDataType = "xbrli:monetaryitemtype" OrElse strElementDataType = "num:perShareItemType" OrElse strElementDataType = "num:pershareitemtype" OrElse strElementDataType = "xbrli:sharesItemType" OrElse strElementDataType = "xbrli:sharesitemtype" OrElse strElementDataType = "num:percentItemType" OrElse strElementDataType = "num:percentitemtype" OrElse strElementDataType = "xbrli:decimalItemType" OrElse strElementDataType = "xbrli:decimalitemtype" OrElse strElementDataType = "xbrli:pureItemType" Then

                            If Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName))) <> 0 Then
                                bolWriteDisclosure = True
                            End If
                        Else
                            bolWriteDisclosure = True
                        End If
                    End If
                End If

                ' The five core shareholding elements are always written, even when empty. The
                ' identifier and redemption-date elements are dropped when empty, even if listed
                ' as mandatory.
                Select Case strElementName
                    Case "TypeOfShare", "NameOfShareholder", "CountryOfIncorporationOrResidenceOfShareholder", "NumberOfSharesHeldInCompany", "PercentageOfShareholdingInCompany"
                        bolWriteDisclosure = True
                    Case "CINOfShareholder", "PANOfShareholder", "DateOfRedemptionOnPrivatePlacementOfEquityShare", "DateOfRedemptionOnPrivatePlacementOfPreferenceShare"
                        If IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName)) = "" Then
                            bolWriteDisclosure = False
                        End If
                End Select

                If bolWriteDisclosure Then
                    ' The counter is raised before the fact is written, so the first fact in a
                    ' fresh run gets TAG1 when lnTAG starts at 0.
                    lnTAG = lnTAG + 1

                    strContextValue = ""
                    ' Duration facts use the last four characters of YearDetail, such as "2023"
                    ' giving "D2023-" followed by the value strContextRef holds after the call.
                    ' Unlike the instant branch, there is no fallback when that value is empty.
                    If DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then

                        Call CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContextRef, textWriter, strAxisMemberName, strPrefix, strAxisElement, strColumnValue, strAxisMemberValue, strAxisMemberName, "", "", "", "", False, "")
                        strContextValue = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContextRef

                    ElseIf DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        ' Opening and brought-forward balances belong to the prior year-end, so
                        ' "2023" yields contexts for 2022. When no dimensional reference comes
                        ' back, a plain year context "I2022" is created and used instead.
                        If (strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward")) Then
                            Call CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strContextRef, textWriter, strAxisMemberName, strPrefix, strAxisElement, strColumnValue, strAxisMemberValue, strAxisMemberName, "", "", "", "", False, "")
                            If strContextRef = "" Then
                                Call CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                strContextValue = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString
                            Else
                                strContextValue = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strContextRef
                            End If
                        Else
                            ' Closing and other instant values use the current year-end, again
                            ' falling back to the plain "I" plus year context when the reference
                            ' is empty.
                            Call CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strContextRef, textWriter, strAxisMemberName, strPrefix, strAxisElement, strColumnValue, strAxisMemberValue, strAxisMemberName, "", "", "", "", False, "")
                            If strContextRef = "" Then
                                Call CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                strContextValue = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                            Else
                                strContextValue = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strContextRef
                            End If
                        End If
                    End If

                    ' bolStartElement records that an element is open, so the error handler can
                    ' close it and keep the XML nesting balanced.
                    textWriter.WriteStartElement(strElementPrefix & ":" & strElementName)
                    bolStartElement = True
                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                    ' Pumping messages lets the status label repaint during long runs.
                    Application.DoEvents()

                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                    ' Monetary and shares facts use the caller's decimals, percentages use 4,
                    ' decimal and pure values use 2 and per-share values use INF. Other types get
                    ' no decimals attribute.
                    strDataType = DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                    If strDataType = "xbrli:monetaryItemType" OrElse strDataType = "xbrli:monetaryitemtype" Then
                        textWriter.WriteAttributeString("decimals", strDecimals)
                    ElseIf strDataType = "num:percentItemType" OrElse strDataType = "num:percentitemtype" Then
                        textWriter.WriteAttributeString("decimals", "4")
                    ElseIf strDataType = "xbrli:decimalItemType" OrElse strDataType = "xbrli:decimalitemtype" OrElse strDataType = "xbrli:pureItemType" OrElse strDataType = "xbrli:pureitemtype" Then
                        textWriter.WriteAttributeString("decimals", "2")
                    ElseIf strDataType = "num:perShareItemType" OrElse strDataType = "num:pershareitemtype" Then
                        textWriter.WriteAttributeString("decimals", "INF")
                    ElseIf strDataType = "xbrli:sharesItemType" OrElse strDataType = "xbrli:sharesitemtype" Then
                        textWriter.WriteAttributeString("decimals", strDecimals)
                    End If


                    ' The contextRef attribute is left off when the period type is neither
                    ' duration nor instant.
                    If strContextValue <> "" Then
                        textWriter.WriteAttributeString("contextRef", strContextValue)
                    End If

                    strDataType = DRALETIX.dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                    ' Monetary amounts are scaled by ConvertToActualAmount using the company's
                    ' rounding level. Null values become 0 through Val.
                    If strDataType = "xbrli:monetaryItemType" OrElse strDataType = "xbrli:monetaryitemtype" Then
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(ConvertToActualAmount(DRALETIX.strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), 0, dttGeneralInfo.Rows(intRowCounter)(strColumnName)))))
                    ElseIf strDataType = "xbrli:decimalItemType" OrElse strDataType = "xbrli:decimalitemtype" Then
                        textWriter.WriteAttributeString("unitRef", "INR")
                        textWriter.WriteString(Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), 0, dttGeneralInfo.Rows(intRowCounter)(strColumnName))))
                    ElseIf strDataType = "num:perShareItemType" OrElse strDataType = "num:pershareitemtype" Then
                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                        textWriter.WriteString(Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), 0, dttGeneralInfo.Rows(intRowCounter)(strColumnName))))
                    ElseIf strDataType = "num:percentItemType" OrElse strDataType = "num:percentitemtype" Then
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        ' Percentages are stored as fractions: 12.5 becomes 0.125000, with a
                        ' leading zero, six decimals, no parentheses and no digit grouping.
                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), 0, dttGeneralInfo.Rows(intRowCounter)(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                    ElseIf strDataType = "xbrli:pureItemType" OrElse strDataType = "xbrli:pureitemtype" Then
                        textWriter.WriteAttributeString("unitRef", "Pure")
                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), 0, dttGeneralInfo.Rows(intRowCounter)(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))

                    ElseIf strDataType = "xbrli:sharesItemType" OrElse strDataType = "xbrli:sharesitemtype" Then
                        textWriter.WriteAttributeString("unitRef", "Shares")
                        textWriter.WriteString(Val(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), 0, dttGeneralInfo.Rows(intRowCounter)(strColumnName))))
                    ElseIf strDataType = "xbrli:dateItemType" OrElse strDataType = "xbrli:dateitemtype" Then
                        ' Dates are written as yyyy-MM-dd only when present, leaving an empty
                        ' element otherwise. A value CDate cannot parse raises an error and goes
                        ' to the handler.
                        If IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName)) <> "" Then
                            textWriter.WriteString(CDate(CStr(dttGeneralInfo.Rows(intRowCounter)(strColumnName))).ToString("yyyy-MM-dd"))
                        End If
                    ElseIf strDataType = "xbrli:booleanItemType" OrElse strDataType = "xbrli:booleanitemtype" Then
                        ' After trimming and upper-casing, TRUE, 1, YES and Y map to "true";
                        ' anything else, including empty, gives "false".
                        strValue = UCase(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName)).Trim)
                        Dim strReturnValue As String
                        If strValue = "TRUE" OrElse strValue = "1" OrElse strValue = "YES" OrElse strValue = "Y" Then
                            strReturnValue = "true"
                        Else
                            strReturnValue = "false"
                        End If
                        textWriter.WriteString(strReturnValue)
                    ElseIf strDataType = "nonnum:textBlockItemType" OrElse strDataType = "nonnum:textblockitemtype" Then

                        Dim wbrDisclosure As New WebBrowser
                        ' Text beginning with "{\" is loaded into rDisclosure as RTF; anything
                        ' else is loaded as plain text, so the conversions below always work from
                        ' rDisclosure.Rtf.
                        If IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName)).ToString.StartsWith("{\") Then
                            rDisclosure.Rtf = IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName))
                        Else
                            rDisclosure.Text = IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName))
                        End If

                        ' An empty disclosure leaves the element open with no content before it is
                        ' closed.
                        If rDisclosure.Text.Trim <> "" Then


                            Dim strHTMLText1 As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked)
                            strHTMLText1 = strHTMLText1.Trim
                            ' When the primary converter returns nothing, the fallback converts
                            ' RTF to HTML through a temp file. That file is loaded in a hidden
                            ' WebBrowser, which is polled until fully loaded, and the rendered
                            ' DocumentText is written. XmlTextWriter.WriteString escapes the
                            ' markup.
                            If strHTMLText1 = "" Then

                                Dim rtfConverter As New RTFtoHTML

                                rtfConverter.rtf = rDisclosure.Rtf
                                File.WriteAllText(Application.StartupPath() & "\Temp\TPDisclosureCY" & lnDisclosure.ToString + ".htm", rtfConverter.html)

                                wbrDisclosure.Visible = False
                                wbrDisclosure.Navigate(Application.StartupPath() & "\Temp\TPDisclosureCY" & lnDisclosure.ToString + ".htm")

                                While wbrDisclosure.ReadyState <> WebBrowserReadyState.Complete
                                    Application.DoEvents()
                                End While
                                textWriter.WriteString(wbrDisclosure.DocumentText)

                                ' The counter gives each temp file a distinct name for later
                                ' disclosures.
                                lnDisclosure = lnDisclosure + 1
                                wbrDisclosure.Stop()
                                wbrDisclosure.Dispose()
                            Else
                                ' If cleaning leaves an empty string, the plain text of the
                                ' disclosure is written instead.
                                strHTMLText1 = CleanHtml(strHTMLText1, chkIncludeBorder.Checked)
                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTMLText1), rDisclosure.Text, strHTMLText1).ToString)
                            End If
                        End If
                        ' A browser is created for every text-block fact, so it is disposed here
                        ' whichever branch ran.
                        wbrDisclosure.Dispose()
                    Else
                        ' All other types, such as names and countries, are written as trimmed
                        ' text after ReplaceSpecialCharacter.
                        textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dttGeneralInfo.Rows(intRowCounter)(strColumnName)), "", dttGeneralInfo.Rows(intRowCounter)(strColumnName)).Trim))
                    End If

                    ' The flag is cleared after closing, so the error handler does not close the
                    ' same element twice.
                    textWriter.WriteEndElement()
                    bolStartElement = False
                    ' Each written fact is logged with its tag id, context, table and company,
                    ' linking TAG ids back to elements for later use.
                    drowDisclosure = dtElementTaging.NewRow
                    drowDisclosure("ElementName") = strElementName
                    drowDisclosure("TAGName") = "TAG" & lnTAG.ToString
                    drowDisclosure("ContextRefence") = strContextValue
                    drowDisclosure("TableName") = strTableName
                    drowDisclosure("CompanyID") = intCompanyID
                    dtElementTaging.Rows.Add(drowDisclosure)

                End If
            Next
        Next
Exit1:
        Exit Sub
' The handler shows the raw error text, closes any open element, then names the failing table.
' Resume Exit1 clears the error and leaves the method, so the rest of this table is not written.
Err:
        MsgBox(Err.Description)

        If bolStartElement Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume Exit1
    End Sub

End Class
