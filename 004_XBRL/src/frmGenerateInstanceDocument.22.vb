' Writes the XBRL facts for one schedule table of the instance document into a shared
' XmlTextWriter. The rows are read for the current company, financial year, report type and year
' detail. Each non-abstract taxonomy element found among a row's columns becomes one fact, under a
' context that CreateContextReferenceNew builds from the row's axis members and the element's
' period type. The shared tables dtTaxonomy, dtMandatory and dtElementTaging decide which columns
' are written, which empty values are still written, and which element/context pairs already
' exist. Each written fact takes the next id from the caller's lnTAG counter and is logged in
' dtElementTaging so later calls skip it.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports XBRL.Base_Class
Imports System.String
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports word = Microsoft.Office.Interop

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lnTAG is passed ByRef and is raised once per fact written, so TAG ids stay unique across
    ''' calls. strDecimals is used only for monetary and shares facts. A non-empty
    ''' strConitionElement names a column that must hold a value for its row to be written.
    ''' </summary>
    Private Sub WriteScheduleDetailsIntangibleAssetAddinfo(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")

        ' Any runtime error jumps to ErrProc, which ends the whole table at that point rather than
        ' skipping only the failing row or column.
        On Error GoTo ErrProc
        Dim dsTable As New DataSet
        Dim dtTable As New DataTable
        Dim blnElementOpen As Boolean
        Dim drTaging As DataRow
        Dim strColumnName As String
        Dim strElementName As String = ""
        Dim strContext As String
        Dim strPrefix As String
        Dim strIndexContext As String
        Dim strRowName As String
        Dim isRowMandatory As Boolean
        Dim lnColumn As Integer
        Dim lnRow As Integer
        Dim strAxisElementName As String
        Dim strAxisElementValue As String
        Dim strAxisPrefix As String
        Dim strMemberElementName As String
        Dim strMemberElementValue As String
        Dim strTotalMember As String

        ' Stays True only between WriteStartElement and WriteEndElement, so the error handler
        ' knows whether it must close a half-written element to keep the XML nesting balanced.
        blnElementOpen = False
        lblStatus2.Text = ""

        ' The shared connection is reopened only when Closed or Broken. In any other state it is
        ' used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The table name is bracketed with any "]" doubled, so names with spaces or brackets still
        ' form one identifier. Company and report type are numeric and concatenated, while FY and
        ' YearDetail are parameters. Ordering by ID writes facts in the table's row order.
        StrSql = "Select * From [" & Microsoft.VisualBasic.Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        Dim daTable As New SqlDataAdapter(StrSql, cnDraleTix)
        ' If(..., "") turns a Nothing year into an empty string, so the parameter always carries a
        ' value and the query simply matches no rows.
        daTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daTable.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' "strTableName" is a fixed literal key for the filled table, not the variable's value.
        daTable.Fill(dsTable, "strTableName")
        dtTable = dsTable.Tables("strTableName")

        strAxisElementName = "ClassesOfIntangibleAssetsAxis"
        ' Indexing (0) raises an error, handled by ErrProc, when the axis element is missing from
        ' dtTaxonomy. This one prefix is later passed for both axes when contexts are built.
        strAxisPrefix = dtTaxonomy.Select("ElementName='" & strAxisElementName & "'")(0)("Prefix")
        If strAxisPrefix = "" Then
            MsgBox(strTableName)
        End If
        ' Despite its variable name, this holds a second axis element name, and it is passed to
        ' CreateContextReferenceNew in an axis position.
        strMemberElementName = "SubClassesOfIntangibleAssetsAxis"

        For lnRow = 0 To dtTable.Rows.Count - 1
            strIndexContext = ""
            ' Three columns drive each row's context: the total marker, SubMember as the value of
            ' the classes axis, and MemberName as the value of the subclasses axis. Nulls become
            ' empty strings.
            strTotalMember = IIf(IsDBNull(dtTable.Rows(lnRow).Item("CompanyTotalIntangibleAssetsMember")), "", dtTable.Rows(lnRow).Item("CompanyTotalIntangibleAssetsMember"))
            strAxisElementValue = IIf(IsDBNull(dtTable.Rows(lnRow).Item("SubMember")), "", dtTable.Rows(lnRow).Item("SubMember"))
            strMemberElementValue = IIf(IsDBNull(dtTable.Rows(lnRow).Item("MemberName")), "", dtTable.Rows(lnRow).Item("MemberName"))
            strRowName = strMemberElementValue
            ' The row name has asterisks removed and is trimmed. It is passed to context creation
            ' and tested for the OtherIntangibleAssetsOthersMember special case.
            strRowName = strRowName.Replace("*", "").Trim
            ' OrElse stops evaluation when no condition column is given, so Item("") is never
            ' read. Otherwise a null or empty value in that column skips the whole row.
            If strConitionElement = "" OrElse IIf(IsDBNull(dtTable.Rows(lnRow).Item(strConitionElement)), "", dtTable.Rows(lnRow).Item(strConitionElement)) <> "" Then
                ' Every column is visited, including bookkeeping columns such as ID, CompanyID and
                ' FY. Those with no matching taxonomy element are dropped by the lookup below.
                For lnColumn = 0 To dtTable.Columns.Count - 1
                    isRowMandatory = False
                    strElementName = ""
                    strColumnName = dtTable.Columns(lnColumn).ColumnName
                    strColumnName = strColumnName.Replace("*", "").Trim
                    ' Period suffixes are cut off to reach the taxonomy element name. The lengths
                    ' 8, 8, 16 and 25 are the lengths of the suffix texts. For example,
                    ' "Cost-Opening" (12 characters) gives Substring(0, 4) = "Cost".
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
                    ' The raw column name, asterisks included, is restored here because the row
                    ' values must be read through the real column name.
                    strColumnName = dtTable.Columns(lnColumn).ColumnName
                    ' In the first year of filing, opening-balance columns are not written when
                    ' the rows being processed are the current year's (year detail equals strFY).
                    If strColumnName.Replace("*", "").Trim.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked Then
                        'Skip Opening data
                    Else
                        ' Under Option Strict Off the match count acts as a Boolean, so any
                        ' non-zero count enters the block.
                        If dtTaxonomy.Select("ElementName ='" & strElementName & "'").Length Then
                            strPrefix = dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Prefix")
                            If strPrefix = "" Then
                                MsgBox(strElementName)
                            End If
                            ' Abstract elements never carry values, so they are passed over.
                            If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("Abstract").ToString.ToLower <> "true" Then

                                ' isRowMandatory really means "write this fact". Elements listed
                                ' in dtMandatory are always written, even when empty or zero.
                                ' Numeric types are otherwise written only when Val of the value
                                ' is non-zero, so "0" or "" is skipped. Every other type needs any
                                ' non-empty text.
                                If dtMandatory.Select("ElementName='" & strElementName & "'").Length > 0 Then
                                    isRowMandatory = True
                                End If
                                If isRowMandatory = False Then
                                    If IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName)).ToString <> "" Then

                                        Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                If Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName))) <> 0 Then
                                                    isRowMandatory = True
                                                End If
                                            Case Else
                                                isRowMandatory = True
                                        End Select

                                    End If
                                End If
                                ' These two elements are always written for the
                                ' OtherIntangibleAssetsOthersMember row, even when their cells are
                                ' empty.
                                If strRowName = "OtherIntangibleAssetsOthersMember" AndAlso (strElementName = "ModeOfValuation" Or strElementName = "UsefulLivesOrAmortizationRatesIntangibleAssets") Then
                                    isRowMandatory = True
                                End If
                                If isRowMandatory Then
                                    strContext = ""

                                    ' The context id is the period letter, a year and the index
                                    ' from context creation. If the year detail ends in "2024", a
                                    ' duration fact gets "D2024-…". An opening or brought-forward
                                    ' instant fact gets "I2023-…", and any other instant fact gets
                                    ' "I2024-…". Rows marked CompanyTotalIntangibleAssetsMember
                                    ' pass only the MemberName axis, while other rows pass both
                                    ' the SubMember and MemberName axes.
                                    If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                                        If strTotalMember = "CompanyTotalIntangibleAssetsMember" Then
                                            CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strIndexContext, textWriter, strRowName, strAxisPrefix, strMemberElementName, strMemberElementValue, "", "", "", "", "", "", False, "Intangible")
                                            strContext = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strIndexContext
                                        Else
                                            CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strIndexContext, textWriter, strRowName, strAxisPrefix, strAxisElementName, strAxisElementValue, strMemberElementName, strMemberElementValue, "", "", "", "", False, "Intangible")
                                            strContext = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strIndexContext
                                        End If
                                    ElseIf dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                                        If strColumnName.Replace("*", "").Trim.EndsWith("-Opening") Or strColumnName.Replace("*", "").Trim.EndsWith("-Brought Forward") Then
                                            If strTotalMember = "CompanyTotalIntangibleAssetsMember" Then
                                                ' Under Option Strict Off the four-character year
                                                ' string is converted to a number for the
                                                ' subtraction. For example, "2024" - 1 gives 2023,
                                                ' the prior year's closing instant.
                                                CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strIndexContext, textWriter, strRowName, strAxisPrefix, strMemberElementName, strMemberElementValue, "", "", "", "", "", "", False, "Intangible")
                                                strContext = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strIndexContext
                                            Else
                                                CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strIndexContext, textWriter, strRowName, strAxisPrefix, strAxisElementName, strAxisElementValue, strMemberElementName, strMemberElementValue, "", "", "", "", False, "Intangible")
                                                strContext = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strIndexContext
                                            End If
                                        Else
                                            If strTotalMember = "CompanyTotalIntangibleAssetsMember" Then
                                                CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strIndexContext, textWriter, strRowName, strAxisPrefix, strMemberElementName, strMemberElementValue, "", "", "", "", "", "", False, "Intangible")
                                                strContext = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strIndexContext
                                            Else
                                                CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strIndexContext, textWriter, strRowName, strAxisPrefix, strAxisElementName, strAxisElementValue, strMemberElementName, strMemberElementValue, "", "", "", "", False, "Intangible")
                                                strContext = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strIndexContext
                                            End If
                                        End If
                                    End If

                                    ' A fact is written only if this element has not already been
                                    ' logged with this context, by this table or an earlier one.
                                    ' This prevents duplicate facts, and lnTAG rises only when
                                    ' something is written.
                                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContext & "'").Length <= 0 Then
                                        lnTAG = lnTAG + 1
                                        textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                        blnElementOpen = True
                                        ' DoEvents lets the status label repaint and keeps the
                                        ' form responsive during long tables.
                                        lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                        Application.DoEvents()
                                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)
                                        ' The decimals attribute follows the data type. Monetary
                                        ' and shares use the caller's strDecimals, percent uses 4,
                                        ' decimal and pure use 2, and per-share uses INF. All
                                        ' other types get no decimals attribute.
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
                                        If strContext <> "" Then
                                            textWriter.WriteAttributeString("contextRef", strContext)
                                        End If
                                        ' Each data type gets a unit and a value format. Dates,
                                        ' booleans, text blocks and other types get no unitRef.
                                        Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                ' The monetary amount is passed through
                                                ' ConvertToActualAmount with the company's rounding
                                                ' level. A null cell becomes 0.
                                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), 0, dtTable.Rows(lnRow).Item(strColumnName)))))
                                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INR")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), 0, dtTable.Rows(lnRow).Item(strColumnName))))
                                            Case "num:perShareItemType", "num:pershareitemtype"
                                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), 0, dtTable.Rows(lnRow).Item(strColumnName))))
                                            Case "num:percentItemType", "num:percentitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                ' Percent values are divided by 100 and written with
                                                ' six decimals, no parentheses and no digit
                                                ' grouping. For example, 12.5 becomes "0.125000".
                                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), 0, dtTable.Rows(lnRow).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                            Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Pure")
                                                ' Pure values are scaled and formatted the same way
                                                ' as percents, so 50 is written as "0.500000".
                                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), 0, dtTable.Rows(lnRow).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                textWriter.WriteAttributeString("unitRef", "Shares")
                                                textWriter.WriteString(Val(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), 0, dtTable.Rows(lnRow).Item(strColumnName))))
                                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                If IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName)) <> "" Then
                                                    ' The cell text is parsed with CDate and written as
                                                    ' yyyy-MM-dd. An empty cell leaves the element with
                                                    ' no content.
                                                    textWriter.WriteString(CDate(CStr(dtTable.Rows(lnRow).Item(strColumnName))).ToString("yyyy-MM-dd"))
                                                End If
                                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                Dim strvalues As String
                                                ' The check is case-insensitive after trimming: only
                                                ' TRUE, 1, YES or Y map to "true", and every other
                                                ' value, including empty, maps to "false".
                                                Select Case UCase(CStr(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName))).Trim())
                                                    Case "TRUE", "1", "YES", "Y"
                                                        strvalues = "true"
                                                    Case Else
                                                        strvalues = "false"
                                                End Select
                                                textWriter.WriteString(strvalues)
                                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                                Dim webBrowserPrint As New WebBrowser
                                                ' A value starting with "{\" is loaded into
                                                ' rDisclosure as RTF. Anything else is loaded as
                                                ' plain text, so both paths can be read back through
                                                ' rDisclosure.Rtf.
                                                If IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName)).ToString().StartsWith("{\") Then
                                                    rDisclosure.Rtf = IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName))
                                                Else
                                                    rDisclosure.Text = IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName))
                                                End If
                                                If rDisclosure.Text.Trim <> "" Then
                                                    ' The border and without-MS-Word checkboxes on the
                                                    ' form control the conversion to HTML. An empty
                                                    ' result triggers the fallback below.
                                                    Dim HTMLData As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim(), chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                    If HTMLData = "" Then
                                                        ' In the fallback, RTFtoHTML output is written to a
                                                        ' numbered temp .htm file and loaded in a hidden
                                                        ' WebBrowser. The page text is written once loading
                                                        ' completes. lnDisclosure is raised afterwards so
                                                        ' the next fallback uses a new file name.
                                                        Dim objRTFtoHTML As RTFtoHTML = New RTFtoHTML()
                                                        objRTFtoHTML.rtf = rDisclosure.Rtf
                                                        File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
                                                        webBrowserPrint.Visible = False
                                                        webBrowserPrint.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                        ' This loop has no timeout and only pumps messages,
                                                        ' so it relies on the browser reaching Complete.
                                                        While webBrowserPrint.ReadyState <> WebBrowserReadyState.Complete
                                                            Application.DoEvents()
                                                        End While
                                                        textWriter.WriteString(webBrowserPrint.DocumentText)
                                                        lnDisclosure = lnDisclosure + 1
                                                        webBrowserPrint.Stop()
                                                        webBrowserPrint.Dispose()
                                                    Else
                                                        HTMLData = CleanHtml(HTMLData, chkIncludeBorder.Checked)

                                                        ' The cleaned HTML is written, or the plain
                                                        ' disclosure text if cleaning leaves nothing.
                                                        ' WriteString escapes markup characters, so the HTML
                                                        ' is stored as escaped text inside the element.
                                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(HTMLData), rDisclosure.Text, HTMLData).ToString)
                                                    End If
                                                End If
                                                ' A disclosure that is blank after loading leaves
                                                ' the element empty, and the browser is disposed on
                                                ' every path.
                                                webBrowserPrint.Dispose()

                                            Case Else
                                                ' All other types are written as trimmed text after
                                                ' ReplaceSpecialCharacter. Nulls become an empty
                                                ' element.
                                                textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtTable.Rows(lnRow).Item(strColumnName)), "", dtTable.Rows(lnRow).Item(strColumnName))).Trim))
                                        End Select
                                        textWriter.WriteEndElement()
                                        blnElementOpen = False
                                        ' Logging the element, context, TAG id, table and company
                                        ' lets the duplicate check above, and later calls, find
                                        ' this fact.
                                        drTaging = dtElementTaging.NewRow
                                        drTaging("ElementName") = strElementName
                                        drTaging("TAGName") = "TAG" + lnTAG.ToString
                                        drTaging("ContextRefence") = strContext
                                        drTaging("TableName") = strTableName
                                        drTaging("CompanyID") = intCompanyID
                                        dtElementTaging.Rows.Add(drTaging)
                                    End If
                                End If
                            End If
                        End If
                    End If

                Next
            End If
        Next

' Normal completion and the error path both leave the method here.
ExitProc:
        Exit Sub
' The raw error is shown first. Any open element is then closed so later writes nest correctly,
' and a second message names the table. Resume ExitProc clears the error, and the table's
' remaining rows are not written.
ErrProc:
        MsgBox(Err.Description)
        If blnElementOpen Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume ExitProc
    End Sub


End Class
