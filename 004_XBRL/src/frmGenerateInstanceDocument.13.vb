' Writes one shareholding table into an XBRL instance and keeps a few pieces of the generation
' form's screen up to date. WriteShareHoldingdetails reads the table's rows for the current
' company, financial year, report type and year detail. It looks each member and column up in
' dtTaxonomy, has CreateContextReferenceCYPY handle the context for each fact, and writes the
' facts through the caller's XmlTextWriter. It logs each written tag in dtElementTaging.
' LoadUserInfo fills a grid with this company's ManageXBRLForms entries from other computers and
' resizes the form to fit. Both routines depend on form-wide state such as cnDraleTix,
' intCompanyID and strFY, and WriteShareHoldingdetails also uses dtTaxonomy, lnDisclosure and the
' caller's lnTAG counter.
Imports System.Data
Imports System.Data.OleDb
Imports System.Xml
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.FileIO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Math
Imports System.IO
Imports System.Windows.Forms
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    Private Sub btnMCAFileValidationUtility_MouseLeave(sender As Object, e As EventArgs) Handles btnMCAFileValidationUtility.MouseLeave
        ' Copies the background image from frmCompanyIndex.Button1 and stretches it to fill the
        ' button.
        btnMCAFileValidationUtility.BackgroundImage = frmCompanyIndex.Button1.BackgroundImage
        btnMCAFileValidationUtility.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    ''' <summary>
    ''' Any failure here, including a failed query, is skipped line by line because of On Error
    ''' Resume Next, so the grid and form height can be left part-way through an update.
    ''' </summary>
    Private Sub LoadUserInfo()
        On Error Resume Next

        Dim dsForms As New DataSet
        Dim daForms As New SqlClient.SqlDataAdapter

        ' The form starts at its compact height and grows only when at least one matching row is
        ' found.
        Me.Height = 413

        sprUserInfo.Visible = False
        ' Clears the data left from an earlier load across the whole sheet, so names from a
        ' previous call do not remain beside new ones.
        sprUserInfo_Sheet1.ClearRange(0, 0, sprUserInfo_Sheet1.RowCount, sprUserInfo_Sheet1.ColumnCount, True)

        StrSql = "select * from ManageXBRLForms where CompanyID = @CompanyID  And ComputerName <> @ComputerName"
        daForms = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daForms.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID.ToString)
        ' Excluding this machine's name means the grid lists only entries made from other
        ' computers.
        daForms.SelectCommand.Parameters.AddWithValue("@ComputerName", Environment.MachineName)
        dsForms.Clear()

        daForms.Fill(dsForms, "UserInfo")

        For intloop = 0 To dsForms.Tables(0).Rows.Count - 1
            sprUserInfo.Visible = True
            ' The height is reset on every pass before the grid height is added, so it ends at 514
            ' + grid height + 10 whatever the row count; a 100-pixel grid gives 624.
            Me.Height = 514
            Me.Height = Me.Height + sprUserInfo.Height + 10

            ' Adds a row once the loop reaches the last existing row, so a spare row always
            ' remains after the last filled one; with 3 rows, writing row 2 raises the count to 4.
            If intloop >= sprUserInfo_Sheet1.RowCount - 1 Then
                sprUserInfo_Sheet1.RowCount = sprUserInfo_Sheet1.RowCount + 1
            End If

            ' A null FormDescription or ComputerName is shown as an empty cell.
            sprUserInfo_Sheet1.Cells(intloop, 0).Text = IIf(IsDBNull(dsForms.Tables(0).Rows(intloop).Item("FormDescription")) = True, "", dsForms.Tables(0).Rows(intloop).Item("FormDescription"))
            sprUserInfo_Sheet1.Cells(intloop, 1).Text = IIf(IsDBNull(dsForms.Tables(0).Rows(intloop).Item("ComputerName")) = True, "", dsForms.Tables(0).Rows(intloop).Item("ComputerName"))
        Next
    End Sub

    Private Sub chkIncludeBorder_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeBorder.CheckedChanged
        ' The message label is shown only while borders are to be included.
        If chkIncludeBorder.Checked = True Then
            lblMSG.Visible = True
        Else
            lblMSG.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' lnTAG is passed ByRef so the fact ids stay unique across successive calls. strDecimals is
    ''' used for monetary and shares facts. The last four characters of strYearDetail give the
    ''' context year.
    ''' </summary>
    Private Sub WriteShareHoldingdetails(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0)
        On Error GoTo L1

        Dim dsMain As New DataSet
        Dim dtMain As New DataTable

        Dim strNewElementName As String

        Dim drNew As DataRow

        Dim strColumnElementName As String = ""
        Dim strColumnName As String

        Dim strPrefix As String
        Dim strMemberElementName As String
        ' Counts elements this routine has started but not yet ended, so the error handler can
        ' close exactly those and keep the XML nesting balanced.
        Dim intOpenElements As Integer = 0

        ' Reopens the shared connection from strRegConnectionString when it is closed or broken,
        ' before the adapter needs it.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The table name cannot be a parameter, so it is bracket-quoted with any "]" doubled. The
        ' filters are parameters, and ordering by ID writes the rows in their stored order.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail Order by ID"
        Dim daMH As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daMH.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daMH.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daMH.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daMH.SelectCommand.Parameters.AddWithValue("@YearDetail", strYearDetail)
        ' The literal "strTableName" is only the DataSet key, not the variable's value, and the
        ' next line reads it back by that same key.
        daMH.Fill(dsMain, "strTableName")
        dtMain = dsMain.Tables("strTableName")

        lblStatus2.Text = ""

        For intRowLoop = 0 To dtMain.Rows.Count - 1
            ' Only rows whose MemberName ends with "Member" produce output; all other rows are
            ' passed over.
            If dtMain.Rows(intRowLoop)("MemberName").EndsWith("Member") Then
                strMemberElementName = dtMain.Rows(intRowLoop)("MemberName")
                strMemberElementName = strMemberElementName.Replace("*", "").Trim

                ' Select(...)(0) raises an error when the member is not in dtTaxonomy, which sends
                ' control to L1. A blank prefix only shows a message box, and writing continues.
                If dtTaxonomy.Select("ElementName='" & strMemberElementName & "'")(0)("Prefix") = "" Then
                    MsgBox(strMemberElementName)
                End If

                ' A row with a null or blank TypeOfShare is skipped entirely. Otherwise a wrapper
                ' element named prefix:member is opened and holds every fact written from that
                ' row's columns.
                If IIf(IsDBNull(dtMain.Rows(intRowLoop)("TypeOfShare")) = True, "", dtMain.Rows(intRowLoop)("TypeOfShare")) <> "" Then
                    textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strMemberElementName & "'")(0)("Prefix") + ":" + strMemberElementName)
                    intOpenElements = intOpenElements + 1

                    'Write All Columns of Main Row
                    For intColumnLoop = 0 To dtMain.Columns.Count - 1
                        strColumnElementName = ""
                        strColumnName = dtMain.Columns.Item(intColumnLoop).ColumnName
                        strColumnName = strColumnName.Replace("*", "").Trim

                        ' Strips the period suffix so several columns map to one taxonomy element.
                        ' "-Opening" and "-Closing" are 8 characters, "-Brought Forward" 16 and
                        ' "-Carried to Balance Sheet" 25, so "ShareCapital-Opening" becomes
                        ' "ShareCapital".
                        If strColumnName.EndsWith("-Opening") Then
                            strColumnElementName = strColumnName.Substring(0, strColumnName.Length - 8)
                        ElseIf strColumnName.EndsWith("-Closing") Then
                            strColumnElementName = strColumnName.Substring(0, strColumnName.Length - 8)
                        ElseIf strColumnName.EndsWith("-Brought Forward") Then
                            strColumnElementName = strColumnName.Substring(0, strColumnName.Length - 16)
                        ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                            strColumnElementName = strColumnName.Substring(0, strColumnName.Length - 25)
                        Else
                            strColumnElementName = strColumnName
                        End If


                        ' For a first-year filing, opening columns of the current-year rows are
                        ' skipped, since there is no earlier balance to report.
                        If Not (strColumnName.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True) Then
                            'Write Only those elements which are existing in dtTaxonomy
                            If dtTaxonomy.Select("ElementName ='" & strColumnElementName & "'").Length <> 0 Then
                                strPrefix = dtTaxonomy.Select("ElementName='" & strColumnElementName & "'")(0)("Prefix")
                                If strPrefix = "" Then
                                    MsgBox(strColumnElementName)

                                End If
                                ' Abstract elements write nothing and do not advance lnTAG.
                                If dtTaxonomy.Select("ElementName='" & strColumnElementName & "'")(0)("Abstract").ToString.ToLower = "true" Then
                                    'Element is Table Name. Do Not Write it
                                Else
                                    ' The counter is raised before writing, so the first fact
                                    ' after a counter value of n gets id TAG(n+1).
                                    lnTAG = lnTAG + 1
                                    strNewElementName = ""
                                    Dim dcontext As Double

                                    ' Picks the context. Duration elements use "D" plus the year.
                                    ' Instant elements use "I" plus the year, or the previous year
                                    ' for opening and brought-forward columns. For a year detail
                                    ' ending "2024", duration gives D2024, closing gives I2024 and
                                    ' opening gives I2023.
                                    If dtTaxonomy.Select("ElementName='" & strColumnElementName & "'")(0)("PeriodType") = "duration" Then
                                        CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                        strNewElementName = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strColumnElementName & "'")(0)("PeriodType") = "instant" Then
                                        If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                                            ' Right returns text, and subtracting 1 forces it to a
                                            ' number; if the last four characters are not numeric
                                            ' this raises an error and goes to L1.
                                            dcontext = Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1)

                                            ' CreateContextReferenceCYPY receives the same letter
                                            ' and year that make up the contextRef value written
                                            ' on the fact.
                                            CreateContextReferenceCYPY("I", dcontext.ToString, textWriter)
                                            dcontext = Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1)

                                            strNewElementName = "I" & dcontext.ToString
                                        Else
                                            CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                            strNewElementName = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                        End If
                                    End If

                                    textWriter.WriteStartElement(strPrefix & ":" & strColumnElementName)
                                    intOpenElements = intOpenElements + 1

                                    lblStatus2.Text = "Writing Taxonomy Element : " & strColumnElementName
                                    Application.DoEvents()

                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)


                                    ' Picks decimals by data type. Monetary and shares use the
                                    ' caller's strDecimals, percent uses 4, decimal and pure use
                                    ' 2, and per-share uses INF. Other types get no decimals
                                    ' attribute, and both capitalisations of each type name are
                                    ' matched.
                                    Select Case dtTaxonomy.Select("ElementName='" & strColumnElementName & "'")(0)("DataType")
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

                                    ' When PeriodType is neither duration nor instant, no context
                                    ' id was built and the fact is written without contextRef.
                                    If strNewElementName <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strNewElementName)
                                    End If

                                    Select Case dtTaxonomy.Select("ElementName='" & strColumnElementName & "'")(0)("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")

                                            'Second Parameter of this ConvertToActualAmount will not take NULL , Empty or Char Value therefore
                                            'using Val .
                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), 0, dtMain.Rows(intRowLoop)(strColumnName)))))

                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), 0, dtMain.Rows(intRowLoop)(strColumnName))))
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), 0, dtMain.Rows(intRowLoop)(strColumnName))))
                                        ' Percent and pure values are stored as whole percentages.
                                        ' They are multiplied by 0.01 and written with six
                                        ' decimals, a leading zero and no grouping, so 12.5
                                        ' becomes "0.125000".
                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), 0, dtMain.Rows(intRowLoop)(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), 0, dtMain.Rows(intRowLoop)(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), 0, dtMain.Rows(intRowLoop)(strColumnName))))
                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                            'write string the desired format
                                            If IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), "", dtMain.Rows(intRowLoop)(strColumnName)) <> "" Then
                                                textWriter.WriteString(CDate(CStr(dtMain.Rows(intRowLoop)(strColumnName))).ToString("yyyy-MM-dd"))
                                            End If
                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                            Dim strTextValue As String
                                            Dim strBooleanValue As String = UCase(CStr(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), "", dtMain.Rows(intRowLoop)(strColumnName))).Trim)

                                            ' After upper-casing and trimming, TRUE, 1, YES or Y
                                            ' give "true"; anything else, including null, gives
                                            ' "false".
                                            If strBooleanValue = "TRUE" Or strBooleanValue = "1" Or strBooleanValue = "YES" Or strBooleanValue = "Y" Then
                                                strTextValue = "true"
                                            Else
                                                strTextValue = "false"
                                            End If
                                            textWriter.WriteString(strTextValue)
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"

                                            ' Values starting with "{\" are loaded as RTF and all
                                            ' others as plain text. Either way, rDisclosure.Rtf
                                            ' then supplies the RTF used for the HTML conversion.
                                            If IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), "", dtMain.Rows(intRowLoop)(strColumnName)).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), "", dtMain.Rows(intRowLoop)(strColumnName))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), "", dtMain.Rows(intRowLoop)(strColumnName))
                                            End If

                                            ' A disclosure with only whitespace is written as an
                                            ' empty element.
                                            If rDisclosure.Text.Trim <> "" Then
                                                Dim strHTML As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim

                                                ' When ConvertToHTMLFile returns nothing, the RTF is
                                                ' converted by RTFtoHTML into a temporary .htm file,
                                                ' loaded into a hidden WebBrowser, and its
                                                ' DocumentText is written. Raising lnDisclosure
                                                ' keeps each temporary file name distinct.
                                                If strHTML = "" Then
                                                    Dim wbMySite As New WebBrowser

                                                    Dim rtfChkHTML As New RTFtoHTML
                                                    rtfChkHTML.rtf = rDisclosure.Rtf
                                                    IO.File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", rtfChkHTML.html)

                                                    wbMySite.Visible = False
                                                    wbMySite.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")

                                                    ' Pumps messages until the page finishes loading;
                                                    ' there is no timeout, so a page that never
                                                    ' completes keeps the routine in this loop.
                                                    While wbMySite.ReadyState <> WebBrowserReadyState.Complete
                                                        Application.DoEvents()
                                                    End While

                                                    textWriter.WriteString(wbMySite.DocumentText)
                                                    lnDisclosure = lnDisclosure + 1

                                                    wbMySite.Stop()
                                                    wbMySite.Dispose()
                                                Else
                                                    ' If cleaning the HTML leaves nothing, the plain
                                                    ' text of the disclosure is written instead.
                                                    strHTML = CleanHtml(strHTML, chkIncludeBorder.Checked)

                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTML), rDisclosure.Text, strHTML).ToString)
                                                End If
                                            End If
                                        ' All other data types are written as trimmed text passed
                                        ' through ReplaceSpecialCharacter, with null written as
                                        ' empty.
                                        Case Else
                                            'Following Convert To String used to Convert Numeric value into String
                                            textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtMain.Rows(intRowLoop)(strColumnName)), "", dtMain.Rows(intRowLoop)(strColumnName))).Trim))
                                    End Select

                                    textWriter.WriteEndElement()
                                    intOpenElements = intOpenElements - 1

                                    'Logic to store this element in dtElementTagging
                                    drNew = dtElementTaging.NewRow
                                    drNew.Item("ElementName") = strColumnName
                                    drNew.Item("TAGName") = "TAG" & lnTAG.ToString
                                    drNew.Item("ContextRefence") = strNewElementName
                                    drNew.Item("TableName") = strTableName
                                    drNew.Item("CompanyID") = intCompanyID
                                    dtElementTaging.Rows.Add(drNew)
                                End If
                            End If
                        End If
                    Next

                    ' Closes the member wrapper after all of that row's columns are written.
                    textWriter.WriteEndElement()
                    intOpenElements = intOpenElements - 1
                End If
            End If
        Next

L0:
        Exit Sub
' Any runtime error, including a member or column element missing from dtTaxonomy, lands here. The
' elements this routine left open are closed, a message is shown, and the rest of this table is abandoned.
L1:
        Do While intOpenElements > 0
            textWriter.WriteEndElement()
            intOpenElements = intOpenElements - 1
        Loop
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and leaves through L0. Tags added to dtElementTaging and
        ' increments made to lnTAG before the error remain.
        Resume L0

    End Sub

End Class
