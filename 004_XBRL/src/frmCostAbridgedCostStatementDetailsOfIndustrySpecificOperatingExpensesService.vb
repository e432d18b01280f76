Imports System.Data.SqlClient
Public Class frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService
    Dim blnDataChange As Boolean

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        ' The table name must match the one used by the load calls and by the delete, or saved
        ' rows will not reload.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, _
                                    "[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015]", 0)
        ' The flag is cleared only when blnSaved reports success, so closing the form asks again
        ' after a failed save.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else : MsgBox("Data not Saved")
        End If
        Exit Sub
ErrHandler:
        Call LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService_ btnSave_Click")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when it is Closed or Broken. Any other state
            ' is used as it is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' This removes every saved row for intCompanyID, strFY and intNatureOfReport. The year
            ' selected in cboFY is not part of the filter.
            StrSql = "Delete From [Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

            Dim cmDelete As New SqlCommand(StrSql, cnDraleTix)
            cmDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmDelete.Parameters.AddWithValue("@FY", strFY)
            cmDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmDelete.ExecuteNonQuery()
            ' The final True clears data only, so the cell types and column colours set by the
            ' designer are kept.
            sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
        Exit Sub
ErrHandler:
        Call LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService - btnDelete_Click")
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Setting MdiParent here makes the form open inside frmMainForm.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprAbridgedCost, Me.Text + "For F.Y." + cboFY.Text, "GalreRen XBRL")

    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Me.Text + "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Pairs with setFormStatus in Load. It runs on every close, whatever the answer to the
        ' save prompt.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015]", 0)
        ' blnLoadFromSave is set by the load call just above, so it must be read after that call.
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else : lblFillFrom.Visible = False
        End If
    End Sub

    Private Sub frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)

        sprAbridgedCost_Sheet1.GrayAreaBackColor = Me.BackColor

        ' Only two years are offered, and index 0 is strFY.
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)

        ' 0 is Standalone and 1 is Consolidated. Any other value adds no suffix to the title.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        ' When another session already holds this form, save, delete and grid editing are turned
        ' off, leaving the form read-only.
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

        ' Setting SelectedIndex raises cboFY_SelectedIndexChanged, which already clears and loads
        ' the grid. The lines below run the same load a second time.
        cboFY.SelectedIndex = 0
        'Form Code
        sprAbridgedCost_Sheet1.ClearRange(0, 0, sprAbridgedCost_Sheet1.RowCount, sprAbridgedCost_Sheet1.ColumnCount, True)
        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprAbridgedCost_Sheet1, cboFY.Text, "[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015]", 0)
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else : lblFillFrom.Visible = False
        End If

        'End of Form Code

        Exit Sub
ErrHandler:
        Call LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService_Load")
    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the last cell. Adding one row here lets entry
    ''' continue below the ten rows set up by the designer. Rows are only added here and are removed
    ''' only through the Delete Row menu.
    ''' </summary>
    Private Sub sprAbridgedCost_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAbridgedCost.Advance
        If e.AdvanceNext = True Then
            sprAbridgedCost_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAbridgedCost_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellDoubleClick
        Dim lngRowCount As Integer, i As Integer
        lngRowCount = 0
        For i = 0 To sprAbridgedCost_Sheet1.NonEmptyColumnCount - 1
            ' A cell counts as blank when its text is empty or shows "0.000". Only columns up to
            ' NonEmptyColumnCount are checked.
            If sprAbridgedCost_Sheet1.Cells(sprAbridgedCost_Sheet1.ActiveRowIndex, i).Text = "" Or sprAbridgedCost_Sheet1.Cells(sprAbridgedCost_Sheet1.ActiveRowIndex, i).Text = "0.000" Then
                lngRowCount = lngRowCount + 1
            End If
        Next i
        Dim blnRowblank As Boolean
        If lngRowCount = sprAbridgedCost_Sheet1.NonEmptyColumnCount Then
            MsgBox("If Any Previous Row is Blank Completely, Then Data Entered After Such Row Does Not Save Successfully", MsgBoxStyle.Critical)
            blnRowblank = True
        Else
            blnRowblank = False
        End If
        ' Excel data is offered only for a completely blank row, while the sheet has at most 12
        ' rows, and never in column 0, which holds the domain member combo.
        If blnRowblank = True And sprAbridgedCost_Sheet1.RowCount <= 12 Then
            If e.Column <> 0 Then
                LoadExcelData(sprAbridgedCost_Sheet1, e.Row, e.Column)
            End If
        End If
    End Sub

    Private Sub btnValidate_Click(sender As Object, e As EventArgs) Handles btnValidate.Click
        ' Validation on an empty grid stops here without closing frmValidation.
        If sprAbridgedCost_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        Dim c As Object
        If blnValidateData = True Then
            ' Column 4 of the active validation row gives the sheet row and column 5 gives the
            ' sheet column. That cell's back colour is reset before validation runs again.
            c = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            DRALETIX.ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, c).BackColor = DRALETIX.ActiveSheet.Columns(CInt(c)).BackColor
        End If
        frmValidation.Close()

        ValidateCostAuditReport(sprAbridgedCost_Sheet1)

        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        If ActiveControl.Equals(sprAbridgedCost) = True Then

            sprAbridgedCost_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    Private Sub sprAbridgedCost_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAbridgedCost.Change
        ' Any edit marks the form as changed, so closing it asks whether to save.
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprAbridgedCost_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAbridgedCost.ComboCloseUp
        On Error GoTo er
        blnDataChange = True
        Exit Sub
er:
        Errors.LogError(Err.Description, "frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService_sprAbridgedCost_ComboCloseUp")
    End Sub

    Private Sub sprAbridgedCost_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAbridgedCost.CellClick
    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        On Error Resume Next
        Call Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus)
    End Sub
End Class
