' Shows and edits a grid of reconciliation details of incomes not considered for the current
' financial year (strFY) and report nature (intNatureOfReport). The grid is filled and saved
' through shared helpers that receive the same table name, and deletion removes the matching
' company, FY and report type rows directly. A shared form-status record locks the form: the first
' instance registers itself on load, a later instance opens read-only, and every close removes the
' entry. Edits set blnDataChange, so closing can offer to save. txtNotetext mirrors text-type
' cells for longer editing.
Option Explicit On
Imports System.Data.SqlClient

Public Class frmComplianceReconciliationStatementDetailsofIncomesNotConsidered
    ''' <summary>
    ''' Set by the Change and EditChange events and by row deletion, cleared only by a successful
    ''' save, and read by FormClosing to decide whether to prompt.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.MdiParent = frmMainForm
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' AdvanceNext is True when the user moves forward past the last cell, so a blank row is
    ''' appended at index RowCount; with 5 rows, AddRows(5, 1) creates row 5.
    ''' </summary>
    Private Sub sprReconciliationStatementDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprReconciliationStatementDetails.Advance
        If e.AdvanceNext = True Then
            sprReconciliationStatementDetails_Sheet1.AddRows(sprReconciliationStatementDetails_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub frmComplianceReconciliationStatementDetailsofIncomesNotConsidered_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' btnSave is disabled when the form is locked elsewhere, so a read-only instance never
        ' prompts; closing is not cancelled whatever the answer or save result.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If

        ' Runs on every close, after any save the user chose.
        Call deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmComplianceReconciliationStatementDetailsofIncomesNotConsidered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure below is logged and the rest of the load is skipped through Resume L0,
        ' leaving the form partly set up.
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprReconciliationStatementDetails_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        ' Any other report nature leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text + " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text + " : Consolidated "
        End If

        ' The save handler passes this same table name and arguments, so loading and saving
        ' address the same data.
        Call LoadHorizontalSpreadDetailsWithHeader(sprReconciliationStatementDetails_Sheet1, strFY, "[Compliance - ReconciliationStatementDetailsofIncomeNotConsidered]", -1)
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' When another instance already holds the status, save, delete and the grid are disabled
        ' and the holder's computer name is shown; otherwise this instance registers itself.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " + UserCompName
            sprReconciliationStatementDetails.Enabled = False
        Else
            Call setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprReconciliationStatementDetails.Enabled = True
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatementDetailsofIncomesNotConsidered_Load")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprReconciliationStatementDetails, Me.Text + " For F.Y. " + strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        ' The helper reports its outcome through the shared blnSaved flag rather than a return
        ' value.
        Call SaveHoriZontalSpreadDetailsWithHeader(sprReconciliationStatementDetails_Sheet1, strFY, "[Compliance - ReconciliationStatementDetailsofIncomeNotConsidered]", -1)
        ' The change flag is cleared only when the save succeeds, so after a failed save closing
        ' asks to save again.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatementDetailsofIncomesNotConsidered_btnSave_Click")
        Resume L0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        ' Any answer other than Yes leaves both the data and the grid untouched.
        If MsgBox("Do you want to delete All Data saved in the " + lblHeading.Text + "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' The shared connection is replaced and reopened only when it is closed or broken; an open
        ' connection is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The company ID and report type are built into the text, while FY goes in as a parameter,
        ' and a Nothing strFY is sent as an empty string.
        StrSql = "Delete From [Compliance - ReconciliationStatementDetailsofIncomeNotConsidered] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelete As New SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdDelete.ExecuteNonQuery()

        ' Only cell text is cleared: the rows stay, and blnDataChange keeps its value.
        Call ClearSpread1(sprReconciliationStatementDetails_Sheet1)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatementDetailsofExpensesNotConsidered_btnDelete_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' Blanks the text in the block from the first row and column up to NonEmptyRowCount by
    ''' NonEmptyColumnCount. With 3 non-empty rows and 4 columns, 12 cells are cleared, and an empty
    ''' sheet runs no iterations.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)

        Dim rowCnt, colCnt As Integer
        For rowCnt = 0 To Spread.NonEmptyRowCount - 1
            For colCnt = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(rowCnt, colCnt).Text = ""
            Next
        Next
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        sprReconciliationStatementDetails_Sheet1.ActiveRow.Remove()
        blnDataChange = True
    End Sub

    Private Sub sprReconciliationStatementDetails_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReconciliationStatementDetails.CellDoubleClick
        ' The clicked row and column are handed to LoadExcelData, which decides what is filled
        ' from there.
        Call LoadExcelData(sprReconciliationStatementDetails_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprReconciliationStatementDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReconciliationStatementDetails.Change
        blnDataChange = True
    End Sub

    Private Sub sprReconciliationStatementDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReconciliationStatementDetails.EditChange
        txtNotetext.Text = ""
        ' Only text-type columns are mirrored into txtNotetext, so for any other column the box
        ' stays blank.
        If TypeOf sprReconciliationStatementDetails_Sheet1.Columns.Get(e.Column).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprReconciliationStatementDetails_Sheet1.Cells(e.Row, e.Column).Text
        End If
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Writes txtNotetext back only when the active cell's column is text-type. Otherwise
        ' nothing changes even after OK.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If TypeOf sprReconciliationStatementDetails_Sheet1.Columns.Get(sprReconciliationStatementDetails_Sheet1.ActiveColumnIndex).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            sprReconciliationStatementDetails_Sheet1.Cells(sprReconciliationStatementDetails_Sheet1.ActiveRowIndex, sprReconciliationStatementDetails_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    ''' <summary>
    ''' Same mirroring as EditChange, but entering a cell does not count as a data change.
    ''' </summary>
    Private Sub sprReconciliationStatementDetails_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprReconciliationStatementDetails.EnterCell
        txtNotetext.Text = ""
        If TypeOf sprReconciliationStatementDetails_Sheet1.Columns.Get(e.Column).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprReconciliationStatementDetails_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' When validation is active, the row index stored in column 4 of the validation grid's
        ' active row selects the row whose first cell in ActiveSheet is painted; then validation
        ' reruns and its form is reopened on top.
        If blnValidateData Then ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        frmValidation.Close()
        Call ValidateComplienceReport(sprReconciliationStatementDetails_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprReconciliationStatementDetails_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReconciliationStatementDetails.CellClick

    End Sub
End Class
