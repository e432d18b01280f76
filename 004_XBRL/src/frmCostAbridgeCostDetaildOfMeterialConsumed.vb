Public Class frmCostAbridgeCostDetaildOfMeterialConsumed
    Dim DiscloserFY As String
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' The form always opens inside the main window.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Any error is logged and the handler exits without a message to the user.
        On Error GoTo L1

        With Me

            If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' A broken connection cannot be reopened, so a new one is built from
                ' strRegConnectionString before the delete runs.
                If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                    cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                    cnDraleTix.Open()
                End If
                ' Removes every saved row for the current company, strFY and report type, so the
                ' whole grid is deleted, not just the selected rows.
                StrSql = "Delete From [Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
                Dim cmdSr As New SqlClient.SqlCommand(StrSql, cnDraleTix)
                cmdSr.Parameters.AddWithValue("@CompanyID", intCompanyID)
                cmdSr.Parameters.AddWithValue("@FY", strFY)
                cmdSr.Parameters.AddWithValue("@ReportType", intNatureOfReport)
                cmdSr.ExecuteNonQuery()

                ' Clears the grid only after the delete succeeds, so the screen matches the table.
                ' With True, only values are cleared and column types and colours stay.
                sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)

                MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
                lblFillFrom.Visible = False
            End If
        End With
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgeCostDetaildOfMaterialConsumed - btnDelete_Click")

        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click

        PrintSpreadSheet(sprAbridgedCost, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        With Me
            ' blnSaved is set by this call, and the message below depends on it.
            SaveHoriZontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015]", 0)
            If blnSaved = True Then
                blnDataChange = False
                MsgBox("Saved Successfully", MsgBoxStyle.OkOnly)
            Else
                MsgBox("Data not Saved", MsgBoxStyle.OkOnly)
            End If
        End With
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgeCostDetaildOfMaterialConsumed_ btnSave_Click")

        Resume L0
    End Sub

    Private Sub frmCostAbridgeCostDetaildOfMeterialConsumed_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The prompt reuses the Save handler, so closing saves to the year shown in cboFY.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, even when the user declines to save, so the form is released for
        ' other users.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostAbridgeCostDetaildOfMaterialConsumed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo L1

        With Me

            frmMainForm.pnlMain.Visible = True
            Me.lblFormName.Width = frmMainForm.Width
            Me.lblFillFrom.Width = frmMainForm.Width
            Me.lblstatus.Width = frmMainForm.Width
            lblstatus.Location = New Point(0, lblstatus.Location.Y)
            .BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
            sprAbridgedCost_Sheet1.GrayAreaBackColor = Me.BackColor
            cboFY.Items.Clear()
            cboFY.Items.Add(strFY)
            cboFY.Items.Add(strPreviousYear)

            If intNatureOfReport = enumNatureOfReport.Standalone Then
                lblFormName.Text = lblFormName.Text & " ( Standalone )"
            ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
                lblFormName.Text = lblFormName.Text & " ( Consolidated )"
            End If

            ' Another session holds this form, so saving, deleting and editing are turned off.
            ' Otherwise this session records the form as its own.
            If GetFormStatus(Me.Name) = True Then
                btnSave.Enabled = False
                btnDelete.Enabled = False
                lblstatus.Visible = True
                lblstatus.ForeColor = Color.Red
                lblstatus.Text = "This form is already open in " & UserCompName

                Me.sprAbridgedCost.Enabled = False
            Else
                setFormStatus(Me.Name, Me)
                lblstatus.Visible = False
                Me.sprAbridgedCost.Enabled = True
            End If

            ' Item 0 is strFY and item 1 is strPreviousYear, so the form opens on the current
            ' year.
            cboFY.SelectedIndex = 0
            sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)

            LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015]", 0)

            ' blnLoadFromSave is set by the loader and tells whether saved rows were found.
            If blnLoadFromSave = True Then
                lblFillFrom.Visible = True
            Else
                lblFillFrom.Visible = False
            End If
        End With
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgeCostDetaildOfMaterialConsumed_Load")
        Resume L0
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)

        LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015]", 0)

    End Sub
    Private Sub sprAbridgedCost_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAbridgedCost.Advance
        If e.AdvanceNext Then
            ' Moving past the last cell adds a row, so entry never runs out of rows.
            sprAbridgedCost_Sheet1.RowCount = sprAbridgedCost_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprAbridgedCost_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellDoubleClick
        LoadExcelData(sprAbridgedCost_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click

        If sprAbridgedCost_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If

        If blnValidateData = True Then
            ' Column 5 of the active validation row holds the flagged cell's column, and the cell
            ' takes back that column's own colour.
            Dim intDataStatus As Object = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, intDataStatus).BackColor = ActiveSheet.Columns(CInt(intDataStatus)).BackColor
        End If

        ' The validation form is closed and reshown so it lists only results from this run.
        frmValidation.Close()

        ValidateCostAuditReport(sprAbridgedCost_Sheet1)

        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' A row is removed only when the grid has focus, so the menu cannot act on another
        ' control.
        If ActiveControl.Equals(Me.sprAbridgedCost) Then
            sprAbridgedCost_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Both change events mark unsaved edits, which the closing prompt checks.
    ''' </summary>
    Private Sub sprAbridgedCost_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAbridgedCost.Change
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.ComboCloseUp
    End Sub

    Private Sub sprAbridgedCost_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' Any error while launching the browser is ignored.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus, False, -1)
    End Sub
End Class
