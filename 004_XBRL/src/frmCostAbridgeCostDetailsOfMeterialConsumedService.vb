Partial Public Class frmCostAbridgeCostDetailsOfMeterialConsumedService
    Inherits System.Windows.Forms.Form
    Dim DiscloserFY As String
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' Setting MdiParent here makes the form open inside frmMainForm.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when closed or broken; in any other state it
            ' is reused as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' This table name must match the one passed to the save and load helpers, or a delete
            ' would miss saved rows.
            StrSql = "Delete From [Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' Sends an empty string when strFY is Nothing, so the parameter always carries a
            ' value.
            cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()
            ' With dataOnly True, only values are cleared, so the designer's combo, number and
            ' text cell types stay on every column.
            sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostAbridgeCostDetaildOfMaterialConsumed - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprAbridgedCost, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' Saves under the year chosen in cboFY, so switching to the previous year saves that
        ' year's rows.
        SaveHoriZontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, Me.cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015]", 0)
        ' blnSaved is only read here, after the helper returns, to pick the message.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostAbridgeCostDetaildOfMaterialConsumed_ btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' After the optional save, the form status is always released, whether or not the user saved.
    ''' </summary>
    Private Sub frmCostAbridgeCostDetailsOfMeterialConsumedService_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If (MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostAbridgeCostDetaildOfMaterialConsumed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        Me.lblFormName.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width

        Me.lblstatus.Location = New System.Drawing.Point(0, Me.lblstatus.Location.Y)
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprAbridgedCost_Sheet1.GrayAreaBackColor = Me.BackColor

        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            Me.lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            Me.lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        ' If another session already holds this form, the screen opens read-only with the grid and
        ' the Save and Delete buttons disabled. Otherwise it registers itself, and FormClosing
        ' releases that registration through deleteFormStatus.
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

        ' Item 0 is strFY and item 1 is strPreviousYear. Setting the index raises
        ' cboFY_SelectedIndexChanged, which already clears and loads the grid once before the load
        ' below.
        cboFY.SelectedIndex = 0

        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015]", 0)

        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostAbridgeCostDetaildOfMaterialConsumed_Load")
        Resume L0
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015]", 0)
    End Sub

    Private Sub sprAbridgedCost_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAbridgedCost.Advance
        ' Adds one row each time the user advances forward past the grid's edge, so entry is never
        ' capped at the ten designer rows.
        If e.AdvanceNext = True Then
            sprAbridgedCost_Sheet1.RowCount = sprAbridgedCost_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprAbridgedCost_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellDoubleClick
        ' Passes the clicked row and column to LoadExcelData as the place where spreadsheet import
        ' starts.
        LoadExcelData(sprAbridgedCost_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' An empty grid has nothing to validate, so the validation window is left untouched.
        If sprAbridgedCost_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        If blnValidateData = True Then
            Dim cellValue As Object = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value

            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, cellValue).BackColor = ActiveSheet.Columns(CInt(cellValue)).BackColor
        End If

        ' The validation window is closed and shown again so it reflects the current grid.
        frmValidation.Close()
        ValidateCostAuditReport(sprAbridgedCost_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Delete Row acts only while the grid has focus, and removes the active row.
        If Me.ActiveControl.Equals(sprAbridgedCost) Then
            sprAbridgedCost_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Change, EditChange and ComboCloseUp all mark the grid dirty, so closing offers to save typed
    ''' text and list picks alike.
    ''' </summary>
    Private Sub sprAbridgedCost_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAbridgedCost.Change
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.ComboCloseUp
        On Error GoTo L1
        blnDataChange = True
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostAbridgeCostDetailsOfMeterialConsumedService_sprAbridgedCost_ComboCloseUp")
        Resume L0
    End Sub

    Private Sub sprAbridgedCost_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellClick
    End Sub

    Private Sub lnProductGroup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus, False, -1)
    End Sub
End Class
