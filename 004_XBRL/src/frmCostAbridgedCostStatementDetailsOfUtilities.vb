Imports FarPoint.Win.Spread

''' <summary>
''' Data-entry form for the utilities table. Only the instance that registers the form status in
''' Load may edit; any other instance opens read-only.
''' </summary>
Public Class frmCostAbridgedCostStatementDetailsOfUtilities
    Dim blnDataChange As Boolean
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        ' Saves under the year selected in cboFY. blnSaved is set by the shared save routine and
        ' read only after it returns.
        Call SaveHoriZontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfUtilities2015]", 0)
        ' The unsaved-changes flag is cleared only when the save succeeds, so closing will
        ' not prompt again.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
Err:
        Exit Sub
' Errors are logged, not shown, and the handler then leaves through the Err label.
ErrHandler:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilities_btnSave_Click")
        Resume Err
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The connection is shared across forms, so it is reopened only when closed or broken.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Rows are deleted for strFY and the current report type, not for the year shown in
            ' cboFY.
            StrSql = "Delete From [Cost - AbridgedCostStatementDetailsOfUtilities2015] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType"
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmd.Parameters.AddWithValue("@FY", strFY)
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()
            ' The final True clears data only, so cell types and formatting stay in place.
            sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
Err:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilities - btnDelete_Click")
        Resume Err
    End Sub

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprAbridgedCost, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfUtilities_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The form closes whatever the answer; there is no way to cancel here.
                Call btnSave_Click(sender, e)
            End If
        End If
        ' Removes the status entry so the form can be opened for editing again.
        Call deleteFormStatus(Me.Name)
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ' The grid is cleared first so rows from the other year do not remain after loading.
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfUtilities2015]", 0)
        ' blnLoadFromSave is set by the load routine when saved rows were found.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfUtilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprAbridgedCost_Sheet1.GrayAreaBackColor = Me.BackColor

        ' Only two years are offered, and index 0 is always the current year.
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If
        ' If another user has the form open, save, delete and the grid are disabled.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprAbridgedCost.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprAbridgedCost.Enabled = True
        End If

        ' Setting SelectedIndex raises cboFY_SelectedIndexChanged, which also clears and loads the
        ' grid.
        cboFY.SelectedIndex = 0
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfUtilities2015]", 0)
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
Err:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilities_Load")
        Resume Err
    End Sub

    Private Sub sprAbridgedCost_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAbridgedCost.Advance
        ' Moving forward past the last cell adds a row so entry can go on without stopping.
        If e.AdvanceNext Then
            sprAbridgedCost_Sheet1.RowCount = sprAbridgedCost_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub sprAbridgedCost_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprAbridgedCost.CellDoubleClick
        ' Column 0 holds the member combo and is never filled from Excel.
        If Not e.Column = 0 Then
            LoadExcelData(sprAbridgedCost_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub btnValidate_Click(sender As System.Object, e As System.EventArgs) Handles btnValidate.Click
        Dim ErrorType
        If sprAbridgedCost_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        ' This reads the active row of the validation list, so it must run before that list is
        ' closed and rebuilt below.
        If blnValidateData = True Then
            ErrorType = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, ErrorType).BackColor = ActiveSheet.Columns(CInt(ErrorType)).BackColor
        End If

        frmValidation.Close()
        ValidateCostAuditReport(sprAbridgedCost_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The row is removed only when the grid has focus, so the menu cannot delete while another
        ' control is active.
        If Me.ActiveControl.Equals(sprAbridgedCost) = True Then
            sprAbridgedCost_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    Private Sub sprAbridgedCost_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAbridgedCost.Change
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprAbridgedCost.ComboCloseUp
        On Error GoTo ErrHandler
        blnDataChange = True
Err:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilities_sprAbridgedCost_ComboCloseUp")
        Resume Err
    End Sub

    Private Sub sprAbridgedCost_CellClick(sender As Object, e As CellClickEventArgs) Handles sprAbridgedCost.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' A failure to start the browser is ignored.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus, False, -1)
    End Sub
End Class
