' Edits the compliance quantitative information for the current company, financial year and report
' nature in two FarPoint spread grids. The vertical sheet lists taxonomy elements in column 0 with
' values in column 1, and the horizontal sheet holds detail rows whose column 5 amounts are summed
' into txtTotal and into vertical row 5. On load, element names become indented display labels,
' monetary elements turn maroon and mandatory ones are flagged, then saved values are loaded. Save
' and delete act on the same two tables. blnDataChange is raised by edit events, cleared by a
' successful save and checked when the form closes.
Imports FarPoint.Win.Spread
Public Class frmComplianceQuantitativeInformation
    ''' <summary>
    ''' Set by cell changes, edits, row deletion and combo selection; reset only after a save that
    ''' leaves blnSaved true, and read by FormClosing to decide whether to prompt.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.

        InitializeComponent()

        'MDIParent of this form is the Main Form.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        ' The vertical sheet is saved before the detail rows, and the outcome of both is read from
        ' blnSaved afterwards.
        SaveVerticleSpreadDetails(sprProductActivityMain_Sheet1, "[Compliance - QuantitativeInformation]")
        SaveHoriZontalSpreadDetailsWithHeader(sprQuantitativeInformation_Sheet1, strFY, "[Compliance - QuantitativeInformationDetails]", -1)
        ' The change flag is cleared only on success, so a failed save still prompts on close.
        If blnSaved Then blnDataChange = False
        If blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
' Any runtime error is logged and control resumes at L0, so no success or failure message is shown
' in that case.
ErrHandler:
        LogError(Err.Description, "frmComplianceQuantitativeInformation_btnSave_Click")
        Resume L0
    End Sub
    Private Sub frmComplianceQuantitativeInformation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' No prompt appears when Save is disabled, which happens when the form was opened
        ' read-only because it is marked open elsewhere.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Saving reuses the button handler; the close goes ahead whatever the user answers
                ' or the save returns.
                Call btnSave_Click(sender, e)
            End If
        End If
        ' The form status entry is removed on every close.
        deleteFormStatus(Me.Name)
    End Sub
    Private Sub frmQuantitativeInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True 'Show Panel
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprQuantitativeInformation_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue) 'Gray Area
        sprQuantitativeInformation.Width = frmMainForm.Width - 50

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " : " & "Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " : " & "Consolidated "
        End If

        Dim strElement As String
        Dim intI, intK As Integer
        Dim strPadding As String = ""
        ' Column 0 holds element names whose leading spaces set the indent level; only rows up to
        ' the last non-empty one are processed.
        For intI = 0 To sprProductActivityMain_Sheet1.NonEmptyRowCount - 1
            strPadding = ""
            strElement = sprProductActivityMain_Sheet1.Cells(intI, 0).Text
            ' Counts leading spaces, e.g. "   Revenue" yields a three-space padding that GetLabel
            ' gets so the label keeps the same indent.
            For intK = 0 To strElement.Length - 1
                If strElement.Substring(intK, 1) = " " Then
                    strPadding = strPadding & " "
                Else
                    Exit For
                End If
            Next

            ' The untrimmed element name is kept in Tag before Text is overwritten by the label,
            ' so it stays available afterwards.
            sprProductActivityMain_Sheet1.Cells(intI, 0).Tag = strElement
            If strSearchedElement = strElement.Trim Then
                sprProductActivityMain_Sheet1.Cells(intI, 0).BackColor = Color.Yellow
            End If

            ' The first two branches are empty on purpose: unknown elements and non-monetary types
            ' keep their colour, and only elements whose DataType matches the monetary type,
            ' compared in lower case, turn maroon.
            If Not dtTaxonomyCost.Select("ElementName='" & strElement.Trim & "'").Length > 0 Then
            ElseIf Not dtTaxonomyCost.Select("ElementName='" & strElement.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
            Else
                sprProductActivityMain_Sheet1.Cells(intI, 0).ForeColor = Color.Maroon
            End If
            sprProductActivityMain_Sheet1.Cells(intI, 0).Text = GetLabel(strElement.Trim, strPadding, True)

            ' Elements listed in dtMandatoryCost get " -  (Mandatory)" appended after the label.
            If Not dtMandatoryCost.Select("ElementName ='" & strElement.Trim & "'").Length > 0 Then
            Else
                sprProductActivityMain_Sheet1.Cells(intI, 0).Text = sprProductActivityMain_Sheet1.Cells(intI, 0).Text & " -  (Mandatory)"
            End If
        Next

        ' Saved values are loaded only after the labels are in place.
        LoadVerticleSpreadDetails(sprProductActivityMain_Sheet1, "[Compliance - QuantitativeInformation]")
        LoadHorizontalSpreadDetailsWithHeader(sprQuantitativeInformation_Sheet1, strFY, "[Compliance - QuantitativeInformationDetails]", -1)

        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        'If Form is Opened in other machine then no need of Control Enabling
        If GetFormStatus(Me.Name) = True Then
            ' Read-only mode: saving, deleting and both grids are disabled and a red status line
            ' is shown.
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            'Disabling the Spreads
            sprProductActivityMain.Enabled = False
            sprQuantitativeInformation.Enabled = False
        Else
            ' Registers this form as open so other sessions open it read-only.
            setFormStatus(Me.Name, Me) ' Updating the Form Status to Global Table so that it will be Opened in other machine
            lblstatus.Visible = False
            'Enabling the Spreads
            sprProductActivityMain.Enabled = True
            sprQuantitativeInformation.Enabled = True
        End If

        ' Seeds vertical row 5 from txtTotal; Val turns empty text into 0.
        sprProductActivityMain_Sheet1.Cells(5, 1).Value = Val(txtTotal.Text)

L0:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmComplianceQuantitativeInformation_Load")
        Resume L0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        If MsgBox("Do you want to delete All Data saved in the " & Me.lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Reopens the shared connection when it is closed or broken before running the deletes.
        If (cnDraleTix.State = ConnectionState.Closed) Or (cnDraleTix.State = ConnectionState.Broken) Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Both tables are cleared for the same company, financial year and report type; a Nothing
        ' strFY is sent as an empty string.
        StrSql = "Delete From [Compliance - QuantitativeInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Delete From [Compliance - QuantitativeInformationDetails] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd1 As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd1.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd1.ExecuteNonQuery()

        'Clear Verticle Spread Values.
        sprProductActivityMain_Sheet1.ClearRange(0, 1, sprProductActivityMain_Sheet1.NonEmptyRowCount, sprProductActivityMain_Sheet1.ColumnCount - 1, True)

        'Clear Horizontal Spread Values.
        ClearSpread1(sprQuantitativeInformation_Sheet1)

        ' Runs only if both deletes and the clearing succeeded, since an error jumps to the
        ' handler.
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmComplianceQuantitativeInformation_btnDelete_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' Blanks the text in the non-empty rectangle only; rows are not removed, so the row count is
    ''' unchanged.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intI, intJ As Integer
        For intI = 0 To Spread.NonEmptyRowCount - 1
            For intJ = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(intI, intJ).Text = ""
            Next
        Next
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' Prints the detail grid, titled with the form caption and the financial year.
        PrintSpreadSheet(sprQuantitativeInformation, Me.Text & " For F.Y. " & strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprQuantitativeInformation_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprQuantitativeInformation.Advance
        ' When the cursor advances past the last cell, one row is appended at the end, so the grid
        ' grows as the user types.
        If e.AdvanceNext = True Then
            sprQuantitativeInformation_Sheet1.AddRows(sprQuantitativeInformation_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Removes the active row of the detail grid and marks the form as changed.
        sprQuantitativeInformation_Sheet1.ActiveRow.Remove()
        blnDataChange = True
    End Sub

    Private Sub sprQuantitativeInformation_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprQuantitativeInformation_Sheet1.CellChanged
        ' A row or column of -1 means the event is not about a single cell, so it is ignored.
        If e.Row = -1 Or e.Column = -1 Then Exit Sub
        ' Column 5 changes trigger a full re-sum, e.g. 10, 20.5 and "abc" give 30.5 since Val
        ' reads non-numeric text as 0.
        If e.Column = 5 Then
            Dim intK As Integer
            Dim intTotal As Double = 0
            For intK = 0 To sprQuantitativeInformation_Sheet1.NonEmptyRowCount - 1
                intTotal += Val(sprQuantitativeInformation_Sheet1.Cells(intK, 5).Value)
            Next
            ' Assigning txtTotal fires txtTotal_TextChanged, which refreshes vertical row 4.
            txtTotal.Text = intTotal
            sprProductActivityMain_Sheet1.Cells(5, 1).Value = intTotal
        End If
    End Sub

    Private Sub txtTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged
        ' Row 4 is the total plus row 3, e.g. a total of 30.5 and 100 in row 3 give 130.5.
        sprProductActivityMain_Sheet1.Cells(4, 1).Value = Val(txtTotal.Text) + Val(sprProductActivityMain_Sheet1.Cells(3, 1).Value)
    End Sub

    Private Sub sprProductActivityMain_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprProductActivityMain_Sheet1.CellChanged
        ' Editing row 3 of the value column refreshes row 4 and also resets row 5 from txtTotal.
        If e.Row = 3 And e.Column = 1 Then
            sprProductActivityMain_Sheet1.Cells(4, 1).Value = Val(txtTotal.Text) + Val(sprProductActivityMain_Sheet1.Cells(3, 1).Value)
            sprProductActivityMain_Sheet1.Cells(5, 1).Value = Val(txtTotal.Text)
        End If
    End Sub

    Private Sub sprProductActivityMain_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductActivityMain.CellDoubleClick
        ' The label column is skipped; only value cells get data from LoadExcelData.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprProductActivityMain_Sheet1, e.Row, e.Column)
    End Sub
    Private Sub sprQuantitativeInformation_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprQuantitativeInformation.CellDoubleClick
        LoadExcelData(sprQuantitativeInformation_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprProductActivityMain_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprProductActivityMain.Change
        blnDataChange = True
    End Sub
    Private Sub sprQuantitativeInformation_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprQuantitativeInformation.Change
        blnDataChange = True
    End Sub
    Private Sub sprProductActivityMain_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductActivityMain.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprQuantitativeInformation_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprQuantitativeInformation.ComboCloseUp
        On Error GoTo ErrHandler
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' The change flag is raised for every column, but the group code lookup runs only for
        ' column 0.
        blnDataChange = True
        If e.Column <> 0 Then Exit Sub

        If (cnDraleTix.State = ConnectionState.Closed) Or (cnDraleTix.State = ConnectionState.Broken) Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The trimmed product name is the LIKE pattern, with no wildcards added; the GroupCode of
        ' the first match fills column 1 of the same row.
        StrSql = "Select GroupCode,NameOfProduct From [Cost - ProductOrActivityGroupFindAnnexure] Where NameOfProduct Like @NameOfProduct"
        Dim adp As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Parameters.AddWithValue("@NameOfProduct", sprQuantitativeInformation_Sheet1.Cells(e.Row, 0).Text.Trim)
        ds.Clear()
        dt.Clear()
        adp.Fill(ds, "ProductGroupAndCode")
        dt = ds.Tables("ProductGroupAndCode")

        ' With no match the group code cell is blanked rather than left with an earlier value.
        If dt.Rows.Count <> 0 Then
            sprQuantitativeInformation_Sheet1.Cells(e.Row, 1).Text = dt.Rows(0).Item("GroupCode")
        Else
            sprQuantitativeInformation_Sheet1.Cells(e.Row, 1).Text = ""
        End If
L0:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCostProductActivityGroup_sprDetailsProductORActivity_ComboCloseUp")
        Resume L0
    End Sub

    Private Sub sprQuantitativeInformation_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprQuantitativeInformation.EditChange
        Dim intK As Integer
        blnDataChange = True
        ' Row 5 is rebuilt from zero on every edit keystroke by adding each column 5 value over
        ' the non-empty rows.
        sprProductActivityMain_Sheet1.Cells(5, 1).Value = 0
        For intK = 0 To sprQuantitativeInformation_Sheet1.NonEmptyRowCount - 1
            sprProductActivityMain_Sheet1.Cells(5, 1).Value = sprProductActivityMain_Sheet1.Cells(5, 1).Value + sprQuantitativeInformation_Sheet1.Cells(intK, 5).Value
        Next
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' When a validation result is active, its column 4 gives the row and column 5 the column;
        ' that row's label cell on the active sheet is tinted and the detail cell is set back to
        ' white.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
            sprQuantitativeInformation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If
        ' The validation form is closed and reopened so ValidateComplienceReport shows fresh
        ' results for the vertical sheet.
        frmValidation.Close()
        ValidateComplienceReport(sprProductActivityMain_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprProductActivityMain_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductActivityMain.CellClick

    End Sub

    Private Sub sprProductActivityMain_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProductActivityMain.EnterCell

    End Sub

    Private Sub lnTemplateDownload_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnTemplateDownload.LinkClicked
        ' Failures to start the browser are ignored, so nothing happens if the launch fails.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus)
    End Sub
End Class
