Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

''' <summary>
''' [202400] Notes - Investments in associates: one grid row per entity.
''' Each grid is saved to its own table under the company, FY, report type and year detail,
''' and each column header's Tag names the table column it is saved to:
''' sprInvestmentsInAssoc to [NotesInvestmentInAssociatesDisclosureFY12].
''' sprAssociatesYetToCommence to [NotesInvestmentInAssociatesCommence2015].
''' sprAssociatesLiquidated to [NotesInvestmentInAssociatesLiquidated2015].
''' </summary>
Public Class frmNoteInvestmentsinAssociates
    ''' <summary>
    ''' Dirty flag set by grid edits, a cboInvestment change and row deletion, and cleared at the
    ''' end of Load and after a full save; FormClosing reads it to offer saving.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub frmNoteInvestmentsinAssociates_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, is logged and resumes at L0, so every step after the failing one
        ' is skipped, the lock claim included.
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        ' Each of the three sheets gets the form colour in its gray area, so empty space matches
        ' the background.
        sprInvestmentsInAssoc_Sheet1.GrayAreaBackColor = Me.BackColor
        sprAssociatesYetToCommence_Sheet1.GrayAreaBackColor = Me.BackColor
        sprAssociatesLiquidated_Sheet1.GrayAreaBackColor = Me.BackColor

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        ' Both loads run before the lock check, so a form held by another user still shows its
        ' data; only Save and Delete are disabled.
        LoadDetails()
        LoadWhetherInvested()

        ' When another user holds the form, saving and deleting are disabled.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
        ' Cleared last because LoadWhetherInvested sets cboInvestment.SelectedIndex, which raises
        ' cboInvestment_SelectedIndexChanged and sets the flag; without this reset, closing an
        ' untouched form would ask to save.
        blnDataChange = False
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNoteInvestmentsinAssociates_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' The form's grids and, in the same order, the tables they are saved to.
    ''' </summary>
    Private ReadOnly Property Grids As SheetView()
        Get
            ' A new array on each read; index i of Grids is saved to Tables(i), so the two lists
            ' must keep the same order and length.
            Return New SheetView() {sprInvestmentsInAssoc_Sheet1, sprAssociatesYetToCommence_Sheet1, sprAssociatesLiquidated_Sheet1}
        End Get
    End Property
    Private ReadOnly Tables() As String = {"NotesInvestmentInAssociatesDisclosureFY12", "NotesInvestmentInAssociatesCommence2015", "NotesInvestmentInAssociatesLiquidated2015"}

    ''' <summary>
    ''' This form has no year chooser: the grids are always loaded for strFY, the current FY.
    ''' </summary>
    Private Sub LoadDetails()
        lblFillFrom.Visible = LoadScheduleGrids(strFY, Grids, Tables)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        On Error GoTo L1
        Dim blnAllSaved As Boolean = SaveScheduleGrids(strFY, Grids, Tables)
        ' The Yes/No answer is written only after every grid saved; if SaveWhetherInvested raises
        ' an error, L1 logs it and blnDataChange stays True.
        If blnAllSaved Then SaveWhetherInvested()
        If blnAllSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNoteInvestmentsinAssociates - btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' The Yes/No answer goes to WhetherInvested of [NotesInvestmentInAssociatesDisclosure], the row
    ''' the instance-document generator reads for this company, FY and report type. The row's other
    ''' columns are kept: it is updated when present and inserted otherwise.
    ''' </summary>
    Private Sub SaveWhetherInvested()
        ' A closed or broken shared connection is replaced by a new one opened from
        ' strRegConnectionString.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Update [NotesInvestmentInAssociatesDisclosure] Set WhetherInvested = @WhetherInvested Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim SqlCmd As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@WhetherInvested", Trim(cboInvestment.Text))
        SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' ExecuteNonQuery returns the number of rows updated; 0 means no row yet for this company,
        ' FY and report type. The same command is reused for the insert, so its four parameters
        ' carry over by name. Example: the first save for a new FY updates 0 rows and inserts one;
        ' later saves update that row.
        If SqlCmd.ExecuteNonQuery() = 0 Then
            SqlCmd.CommandText = "Insert Into [NotesInvestmentInAssociatesDisclosure] (CompanyID, FY, ReportType, WhetherInvested) Values (@CompanyID, @FY, @ReportType, @WhetherInvested)"
            SqlCmd.ExecuteNonQuery()
        End If
    End Sub

    Private Sub LoadWhetherInvested()
        On Error GoTo L1
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select WhetherInvested From [NotesInvestmentInAssociatesDisclosure] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim SqlCmd As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' ExecuteScalar gives Nothing when no row matches and DBNull when WhetherInvested is null;
        ' both become an empty string below.
        Dim objValue As Object = SqlCmd.ExecuteScalar()
        ' IndexOf looks for the trimmed value among the combo items; a value that matches none,
        ' the empty string included, gives -1, which clears the selection. Example: a stored " Yes
        ' " is trimmed to "Yes" and selects that item if the list holds it.
        cboInvestment.SelectedIndex = cboInvestment.Items.IndexOf(Trim(If(IsDBNull(objValue) OrElse objValue Is Nothing, "", objValue.ToString)))
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNoteInvestmentsinAssociates - LoadWhetherInvested")
        Resume L0
    End Sub

    ''' <summary>
    ''' Also fires when LoadWhetherInvested sets the selection during Load.
    ''' </summary>
    Private Sub cboInvestment_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboInvestment.SelectedIndexChanged
        blnDataChange = True
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        ' All three grids and their tables are passed; lblFillFrom is hidden only when
        ' DeleteScheduleTables returns True.
        If DeleteScheduleTables(strFY, lblFormName.Text, Grids, Tables) Then lblFillFrom.Visible = False
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreviewPrint.Click
        ' Only the first grid is printed.
        PrintSpreadSheet(sprInvestmentsInAssoc, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidateData.Click
        ' The empty check and the validation both use the first grid only.
        If sprInvestmentsInAssoc_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter data and then Validate")
            Exit Sub
        End If
        If blnValidateData = True Then
            ' The cell the previous listing pointed at gets its white back colour again.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If
        ' The old validation listing is closed before ValidateBSDetailTable runs for the first
        ' grid, then the window is shown on top.
        frmValidation.Close()
        ValidateBSDetailTable(sprInvestmentsInAssoc_Sheet1, strFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' The grid the context menu was opened on; the first grid when no grid has the focus.
    ''' </summary>
    Private Function ActiveGrid() As FpSpread
        If TypeOf Me.ActiveControl Is FpSpread Then Return CType(Me.ActiveControl, FpSpread)
        Return sprInvestmentsInAssoc
    End Function

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Disclosures are looked up for strFY, the same year the grids were loaded for.
        ShowCellDisclosure(ActiveGrid().ActiveSheet, Me.Text, strFY)
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Nothing is removed unless a grid has the focus, so the fallback in ActiveGrid is not
        ' reached here.
        If TypeOf Me.ActiveControl Is FpSpread Then
            ActiveGrid().ActiveSheet.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell appends a row, so more rows can be entered.
    ''' </summary>
    Private Sub Grid_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprInvestmentsInAssoc.Advance, sprAssociatesYetToCommence.Advance, sprAssociatesLiquidated.Advance
        ' AdvanceNext is True for a forward move; sender picks which of the three grids grows by
        ' one row.
        If e.AdvanceNext Then
            CType(sender, FpSpread).ActiveSheet.RowCount = CType(sender, FpSpread).ActiveSheet.RowCount + 1
        End If
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles sprInvestmentsInAssoc.CellDoubleClick, sprAssociatesYetToCommence.CellDoubleClick, sprAssociatesLiquidated.CellDoubleClick
        ' The double-clicked cell's row and column go to LoadExcelData for the grid that raised
        ' the event.
        LoadExcelData(CType(sender, FpSpread).ActiveSheet, e.Row, e.Column)
    End Sub

    Private Sub Grid_EditChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprInvestmentsInAssoc.EditChange, sprAssociatesYetToCommence.EditChange, sprAssociatesLiquidated.EditChange
        ' Edits in any of the three grids mark the form changed.
        blnDataChange = True
    End Sub

    Private Sub frmNoteInvestmentsinAssociates_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved changes and Save is enabled; a form held
        ' by another user closes without asking.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The close goes on whatever the save outcome; btnSave_Click shows its own
                ' message.
                btnSave_Click(sender, e)
            End If
        End If
        ' deleteFormStatus runs on every close, whether or not anything was saved.
        deleteFormStatus(Me.Name)
    End Sub
End Class
