' Hosts a spreadsheet-style grid for the indirect-method cash flow statement, with one element per
' row and value columns for the current and previous year. On load, each row's raw element text is
' kept in the cell Tag and the visible text is replaced by an indented label, marking mandatory
' and searched elements. Saved values are then loaded, and the form registers itself as open, or
' goes read-only if the form is already open elsewhere. Edits and footnote changes set the shared
' change flag, which makes closing offer a save. Delete removes the stored rows for the current
' company, year and report type.
Imports System.Data.SqlClient
Partial Public Class frmCashFlowStatementIndirectMethod
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo err_handler
        ' Any error is only logged, so the user sees neither message box in that case.
        DRALETIX.SaveVerticleSpreadDetails(sprCashFlow_Sheet1, "CashFlowIndirectMethod")
        ' This is cleared only when the save succeeds, so closing after a failed save prompts again.
        If DRALETIX.blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
EXIT_HANDLER:
        Exit Sub
err_handler:
        Errors.LogError(Err.Description, "frmCashFlowStatementIndirectMethod _ btnSave_Click")
        Resume EXIT_HANDLER
    End Sub
    Private Sub LoadCashFlowStatementIndirectMethod()
        On Error GoTo err_handler
        DRALETIX.LoadVerticleSpreadDetails(sprCashFlow_Sheet1, "CashFlowIndirectMethod")
        ' The fill-from label is shown only when the loaded values came from saved data.
        If DRALETIX.blnLoadFromSave Then lblFillFrom.Visible = True Else lblFillFrom.Visible = False
EXIT_HANDLER:
        Exit Sub
err_handler:
        Errors.LogError(Err.Description, "frmCashFlowStatementIndirectMethod _ LoadCashFlowStatementIndirectMethod")
        Resume EXIT_HANDLER
    End Sub
    Private Sub frmCashFlowStatementIndirectMethod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A read-only copy, whose save button was disabled on load, closes without prompting even
        ' when cells were edited.
        If blnDataChange And Me.btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Me.Text + "?", vbQuestion + vbYesNo) = vbYes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' The form status is removed on every close, including when the user declines to save.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub
    Private Sub frmCashFlowStatementIndirectMethod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_handler
        Dim i, intCnt As Integer
        Dim strElementName, strSpace As String
        Dim intSearchedRowIndex As Integer = -1

        frmMainForm.pnlMain.Visible = True
        Me.lblCashFlow.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width

        ' CByte throws for any colour component outside 0 to 255, and that error goes to the log
        ' through the handler.
        Me.BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        sprCashFlow_Sheet1.GrayAreaBackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        DRALETIX.LockFormulaFields(sprCashFlow, 1, 2)

        strSpace = ""
        ' Column 0 holds element names whose leading spaces encode nesting; for "   Depreciation"
        ' the inner loop stops at the fourth character, giving a prefix of three spaces.
        For i = 0 To sprCashFlow_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strElementName = sprCashFlow_Sheet1.Cells(i, 0).Text
            For intCnt = 0 To strElementName.Length - 1
                If strElementName.Substring(intCnt, 1) <> " " Then Exit For
                strSpace = strSpace & " "
            Next
            ' The untrimmed name is stored in the Tag before the visible text is relabelled,
            ' because the cell-enter and footnote handlers read the element name back from the
            ' Tag.
            sprCashFlow_Sheet1.Cells(i, 0).Tag = strElementName
            If strSearchedElement = strElementName.Trim Then
                sprCashFlow_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                ' Only the last matching row is remembered if several rows match.
                intSearchedRowIndex = i
            End If
            sprCashFlow_Sheet1.Cells(i, 0).Text = DRALETIX.GetLabel(strElementName.Trim, strSpace, False)
            ' A row counts as mandatory when the mandatory table has at least one row with the
            ' same trimmed element name.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprCashFlow_Sheet1.Cells(i, 0).Text = sprCashFlow_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprCashFlow_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblCashFlow.Text = lblCashFlow.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblCashFlow.Text = lblCashFlow.Text & " : Consolidated "
        End If
        ' Saved values are loaded only after the labels are rewritten and the heading has its
        ' report-type suffix.
        Call LoadCashFlowStatementIndirectMethod()

        If intSearchedRowIndex <> -1 Then
            ' The searched row is activated on column 1, the current-year value, after the data
            ' load.
            sprCashFlow_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        End If

        ' When another session already has this form open, saving and deleting are disabled so
        ' only one copy can write.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            Me.btnSave.Enabled = False
            Me.btnDelete.Enabled = False
            Me.lblstatus.Visible = True
            Me.lblstatus.ForeColor = Color.Red
            Me.lblstatus.Text = "This form is already open in " & UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            Me.lblstatus.Visible = False
        End If
EXIT_HANDLER:
        Exit Sub
err_handler:
        Errors.LogError(Err.Description, "frmCashFlowStatementIndirectMethod_Load")
        Resume EXIT_HANDLER
    End Sub

    Private Sub sprCashFlow_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCashFlow.CellDoubleClick
        ' Column 0 holds the labels, so only value cells pass their position to the shared loader.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprCashFlow_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprCashFlow_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCashFlow.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprCashFlow_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCashFlow.EnterCell
        Dim strElementName As String = ""
        ' Row -1 is a header position with no element, so it is skipped.
        If e.Row = -1 Then Exit Sub
        strElementName = sprCashFlow_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = DRALETIX.LoadRule(strElementName, False, "CashFlowStatementIndirect")
            txtDefination.Text = DRALETIX.LoadLabelDefination(strElementName, False)
        End If
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprCashFlow, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub
    Private Sub InsertFootNotesForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNotesForElementToolStripMenuItem.Click
        ' Footnotes attach to value cells only; column 1 maps to the current year and column 2 to
        ' the previous year.
        If sprCashFlow_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = sprCashFlow_Sheet1.Cells(sprCashFlow_Sheet1.ActiveRowIndex, 0).Tag.trim
        If sprCashFlow_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprCashFlow_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprCashFlow_Sheet1.Cells(sprCashFlow_Sheet1.ActiveRowIndex, sprCashFlow_Sheet1.ActiveColumnIndex).Note
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note is written to whichever cell is active when OK is pressed, and the change flag
        ' makes closing offer a save.
        sprCashFlow_Sheet1.Cells(sprCashFlow_Sheet1.ActiveRowIndex, sprCashFlow_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing sets the active cell's note to an empty string instead of removing it, and
        ' still marks the form changed.
        sprCashFlow_Sheet1.Cells(sprCashFlow_Sheet1.ActiveRowIndex, sprCashFlow_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        If MsgBox("Do you want to delete All Data saved in the " & lblCashFlow.Text & "?", vbYesNo + vbQuestion) <> MsgBoxResult.Yes Then Exit Sub
        ' The shared connection is reopened only when it is closed or broken, so an open
        ' connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Only rows for the current company, year and report type are removed, so other years and
        ' the other report nature stay stored.
        StrSql = "Delete From [CashFlowIndirectMethod] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        ' Deleted data is no longer on file, so the fill-from label is hidden as well.
        Call DRALETIX.ClearSpread(sprCashFlow_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        Me.lblFillFrom.Visible = False
EXIT_HANDLER:
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmCashFlowStatementIndirectMethod - btnDelete_Click")
        Resume EXIT_HANDLER
    End Sub

    Private Sub sprCashFlow_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCashFlow.CellClick
    End Sub

    Private Sub sprCashFlow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCashFlow.KeyDown
        Dim lngRowNo As Integer = sprCashFlow_Sheet1.ActiveRowIndex
        Dim lngColNo As Integer = sprCashFlow_Sheet1.ActiveColumnIndex
        ' Delete or Escape clears the active cell only when it is selected and unlocked, so locked
        ' cells keep their contents.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprCashFlow_Sheet1.IsSelected(lngRowNo, lngColNo) = True And sprCashFlow_Sheet1.Cells(lngRowNo, lngColNo).Locked = False Then
                sprCashFlow_Sheet1.Cells(lngRowNo, lngColNo).ResetText()
            End If
        End If
    End Sub
End Class
