Public Class frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses

    ''' <summary>
    ''' Set by any edit or combo choice. FormClosing reads it to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        ' The dirty flag is cleared only when blnSaved comes back True.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015]", 0)
        If (DRALETIX.blnSaved) Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
        Exit Sub
ErrHandler:
        Errors.LogError(Err.Description(), "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses_ btnSave_Click")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when Closed or Broken. Any other state is
            ' used as it is.
            If (DRALETIX.cnDraleTix.State = ConnectionState.Closed) Or (DRALETIX.cnDraleTix.State = ConnectionState.Broken) Then
                DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
                DRALETIX.cnDraleTix.Open()
            End If
            DRALETIX.StrSql = "Delete From [Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmd As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
            ' The year filter comes from DRALETIX.strFY, not from the year picked in cboFY. A
            ' Nothing value is swapped for an empty string so the @FY parameter always carries a
            ' value.
            cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
            cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cmd.ExecuteNonQuery()
            ' ClearRange with True clears values only, so the column cell types, combo lists and
            ' colours set in the designer stay in place.
            sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
        Exit Sub
ErrHandler:
        Errors.LogError(Err.Description(), "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses - btnDelete_Click")
    End Sub


    Public Sub New()
        InitializeComponent()
        'Set Form MDI Parent
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprAbridgedCost, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' The lock is released whatever the answer to the save prompt.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015]", 0)
        If DRALETIX.blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        ' CByte raises an error for values outside 0 to 255. That jumps to ErrHandler and skips
        ' the lock check and the data load.
        Me.BackColor = Color.FromArgb(CByte(DRALETIX.intRed), CByte(DRALETIX.intGreen), CByte(DRALETIX.intBlue))
        sprAbridgedCost_Sheet1.GrayAreaBackColor = Me.BackColor
        cboFY.Items.Clear()
        cboFY.Items.Add(DRALETIX.strFY)
        cboFY.Items.Add(DRALETIX.strPreviousYear)
        ' Values other than 0 and 1 add no suffix to the title.
        If DRALETIX.intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf DRALETIX.intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        ' If another session holds this form, the grid, Save and Delete stay disabled. Otherwise
        ' this instance takes the lock that FormClosing releases.
        If DRALETIX.GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & DRALETIX.UserCompName
            sprAbridgedCost.Enabled = False
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprAbridgedCost.Enabled = True
        End If

        ' Setting the index fires cboFY_SelectedIndexChanged, which already clears and loads the
        ' grid. The lines after it load the same year again. Index 0 is DRALETIX.strFY.
        cboFY.SelectedIndex = 0
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015]", 0)
        If DRALETIX.blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        Exit Sub
ErrHandler:
        Errors.LogError(Err.Description(), "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses_Load")
    End Sub


    ''' <summary>
    ''' Moving past the last cell adds a row, so the grid grows as data is keyed in.
    ''' </summary>
    Private Sub sprAbridgedCost_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAbridgedCost.Advance
        If e.AdvanceNext Then
            sprAbridgedCost_Sheet1.RowCount = sprAbridgedCost_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' A row counts as blank when every cell up to NonEmptyColumnCount is empty or shows "0.000".
    ''' Excel data is loaded only for such a row, while the sheet has at most 12 rows, and never
    ''' from column 0.
    ''' </summary>
    Private Sub sprAbridgedCost_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellDoubleClick

        Dim k As Integer = 0
        For intCol = 0 To sprAbridgedCost_Sheet1.NonEmptyColumnCount - 1
            If sprAbridgedCost_Sheet1.Cells(sprAbridgedCost_Sheet1.ActiveRowIndex, intCol).Text = "" Or sprAbridgedCost_Sheet1.Cells(sprAbridgedCost_Sheet1.ActiveRowIndex, intCol).Text = "0.000" Then
                k = k + 1
            End If
        Next
        Dim blnRowblank As Boolean
        If k = sprAbridgedCost_Sheet1.NonEmptyColumnCount Then
            MsgBox("If Any Previous Row is Blank Completely, Then Data Entered After Such Row Does Not Save Successfully", MsgBoxStyle.Critical)
            blnRowblank = True
        Else
            blnRowblank = False
        End If

        If blnRowblank And sprAbridgedCost_Sheet1.RowCount <= 12 Then
            If e.Column <> 0 Then
                XBRLCostAudit.LoadExcelData(sprAbridgedCost_Sheet1, e.Row, e.Column)
            End If
        End If
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        If sprAbridgedCost_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        If DRALETIX.blnValidateData Then
            ' Before validating again, the cell picked in the validation list gets its background
            ' back, its column's colour. Column 4 of that list gives the row and column 5 the column.
            Dim rowType As Object = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            DRALETIX.ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), rowType).BackColor = DRALETIX.ActiveSheet.Columns(CInt(rowType)).BackColor
        End If

        ' The validation list is closed before ValidateCostAuditReport runs, then shown again to
        ' display the new results.
        frmValidation.Close()
        XBRLCostAudit.ValidateCostAuditReport(sprAbridgedCost_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' A row is removed only when the grid has focus, so the menu cannot delete through another
        ' control.
        If Me.ActiveControl.Equals(sprAbridgedCost) Then
            sprAbridgedCost_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    Private Sub sprAbridgedCost_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAbridgedCost.Change
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.ComboCloseUp
        On Error GoTo Err_Handler
        blnDataChange = True
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses_sprAbridgedCost_ComboCloseUp")
    End Sub

    Private Sub sprAbridgedCost_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellClick
    End Sub

    Private Sub lnProductGroup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' A failed launch is ignored with no message.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus, False, -1)
    End Sub

End Class
