Public Class frmCostAbridgedCostStatementDetailsOfUtilitiesService
    Dim blnDataChange As Boolean
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Any runtime error is logged, reported as not saved, and execution resumes at L0.
        On Error GoTo L1
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfUtilitiesService2015]", 0)
        ' The change flag is cleared only when blnSaved reports success, so closing
        ' afterwards will not prompt again.
        If DRALETIX.blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilitiesService_btnSave_Click")
        MsgBox("Data not Saved")
        Resume L0
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when Closed or Broken; any other state is
            ' used as it stands.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Rows are removed for the year in DRALETIX.strFY, not for the year selected in cboFY,
            ' scoped to the current company and report type.
            StrSql = "Delete From [Cost - AbridgedCostStatementDetailsOfUtilitiesService2015] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            ' A Nothing year is sent as an empty string, so the @FY parameter always carries a
            ' value.
            cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
            cmd.ExecuteNonQuery()
            ' Reached only if the delete ran without error. Passing True clears cell data and
            ' keeps cell types and styles.
            sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilitiesService - btnDelete_Click")
        Resume L0
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnPreviewPrint_Click(sender As Object, e As EventArgs) Handles btnPreviewPrint.Click
        ' The title uses the year shown in cboFY.
        PrintSpreadSheet(sprAbridgedCost, Me.Text + "For F.Y." + cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfUtilitiesService_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Me.Text + "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The save handler traps its own errors; closing is cancelled if saving fails.
                btnSave_Click(sender, e)
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Runs on every close, saved or not, to release this form's open status.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub cboFY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFY.SelectedIndexChanged
        ' Data only is cleared before loading, so rows from the previous year cannot survive into
        ' the new one.
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfUtilitiesService2015]", 0)
        ' blnLoadFromSave is set by the loader and tells whether saved rows were found.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfUtilitiesService_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        sprAbridgedCost_Sheet1.GrayAreaBackColor = Me.BackColor
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)
        If intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = DRALETIX.enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If
        ' When the form is already open for another user, saving, deleting and editing are
        ' disabled for this instance.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprAbridgedCost.Enabled = False
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprAbridgedCost.Enabled = True
        End If
        ' The list was just cleared, so this change from no selection to the first entry raises
        ' SelectedIndexChanged, which already clears and loads the grid.
        cboFY.SelectedIndex = 0
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfUtilitiesService2015]", 0)
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilitiesService_Load")
        Resume L0
    End Sub

    Private Sub sprAbridgedCost_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAbridgedCost.Advance
        If e.AdvanceNext = True Then
            ' Moving past the last cell appends a row, so entry never runs out of rows.
            sprAbridgedCost_Sheet1.RowCount = sprAbridgedCost_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprAbridgedCost_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellDoubleClick
        ' Column 0 holds the domain member combo and is excluded from the spreadsheet import.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprAbridgedCost_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub btnValidate_Click(sender As Object, e As EventArgs) Handles btnValidate.Click
        Dim strPrevActCellVal As Object
        If sprAbridgedCost_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        If blnValidateData Then
            ' Before revalidating, the cell flagged by the validation grid's active row gets its
            ' column's colour back; column 5 of that grid holds the cell's column.
            strPrevActCellVal = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, strPrevActCellVal).BackColor = ActiveSheet.Columns(CInt(strPrevActCellVal)).BackColor
        End If
        ' The previous validation window is closed so the results are rebuilt from the current
        ' grid.
        frmValidation.Close()
        ValidateCostAuditReport(sprAbridgedCost_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The row is removed only when the grid has focus, so the menu cannot delete a row from
        ' elsewhere.
        If Me.ActiveControl.Equals(sprAbridgedCost) Then
            sprAbridgedCost_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    Private Sub sprAbridgedCost_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAbridgedCost.Change
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.ComboCloseUp
        On Error GoTo L1
        blnDataChange = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfUtilitiesService_sprAbridgedCost_ComboCloseUp")
        Resume L0
    End Sub

    Private Sub sprAbridgedCost_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellClick
    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' A failed browser launch is silently ignored.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus)
    End Sub
End Class
