' Shows one spreadsheet for the compliance table of expenses not considered in the reconciliation
' statement, and loads, saves, deletes, prints and validates its rows for the current financial
' year. Load and Save both pass the sheet, strFY, the bracketed table name and -1 to shared
' helpers, so both address the same data. blnDataChange is set by grid edits and row removal,
' cleared only by a successful save, and read on closing to offer a save. The first open instance
' registers itself with setFormStatus; a second instance becomes read-only, and every instance
' calls deleteFormStatus when it closes.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Drawing
Imports System.Data.SqlClient
Public Class frmComplianceReconciliationStatementDetailsofExpensesNotConsidered
    ''' <summary>
    ''' Set by the Change and EditChange events and by DeleteRow, and cleared only by a successful
    ''' save. FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' The form always opens as an MDI child of frmMainForm.
        MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Any unsaved edit triggers a save prompt, unless the form was opened read-only. The form's
    ''' open status is then released on every close, whatever the answer.
    ''' </summary>
    Private Sub frmComplianceReconciliationStatementDetailsofExpensesNotConsidered_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmComplianceReconciliationStatementDetailsofExpensesNotConsidered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, is logged and skips the remaining steps, so a failure while
        ' loading also skips the form-status registration below.
        On Error GoTo L1
        Dim objSheet As SheetView

        frmMainForm.pnlMain.Visible = True
        Me.lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        ' The colour comes from the shared intRed, intGreen and intBlue values, so this form and
        ' the grid's gray area match the colour the rest of the program uses.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Me.sprReconciliationStatementDetails.Sheets(0).GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        ' Any value of intNatureOfReport other than these two leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " : Consolidated "
        End If
        objSheet = Me.sprReconciliationStatementDetails_Sheet1
        LoadHorizontalSpreadDetailsWithHeader(objSheet, strFY, "[Compliance - ReconciliationStatementDetailsofExpencesNotConsidered]", -1)

        ' The sheet is passed through a local variable and assigned back, so any sheet the helper
        ' produces becomes the form's sheet.
        Me.sprReconciliationStatementDetails_Sheet1 = objSheet

        ' The "fill from" label shows only when blnLoadFromSave is set, and the delete handler
        ' hides it again.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' If another instance is already registered, this one is read-only: save, delete and the
        ' grid are disabled. That also stops FormClosing from prompting, because its prompt needs
        ' btnSave to be enabled.
        If (GetFormStatus(Me.Name)) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName

            Me.sprReconciliationStatementDetails.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            Me.sprReconciliationStatementDetails.Enabled = True
        End If
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatementDetailsofExpensesNotConsidered_Load")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        Dim objSheet As SheetView

        objSheet = Me.sprReconciliationStatementDetails_Sheet1
        ' The arguments are the same as in Load, so rows read at load time are written back to the
        ' same place.
        SaveHoriZontalSpreadDetailsWithHeader(objSheet, strFY, "[Compliance - ReconciliationStatementDetailsofExpencesNotConsidered]", -1)
        Me.sprReconciliationStatementDetails_Sheet1 = objSheet
        ' The change flag is cleared only when the save succeeds. The message depends on
        ' blnSaved, which the save helper sets.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatementDetailsofExpensesNotConsidered_btnSave_Click")
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title is the form caption followed by " For F.Y. " and the current strFY.
        PrintSpreadSheet(Me.sprReconciliationStatementDetails, Me.Text & " For F.Y. " & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        Dim cmdDelete As SqlCommand

        If MsgBox("Do you want to delete All Data saved in the " & Me.lblHeading.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
            ' A closed or broken shared connection is replaced with a new one built from
            ' strRegConnectionString before the delete runs.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Removes every saved row for this company, financial year and report type. The values
            ' are bound as parameters and are not placed in the SQL text.
            StrSql = "Delete From [Compliance - ReconciliationStatementDetailsofExpencesNotConsidered] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            cmdDelete = New SqlCommand(StrSql, cnDraleTix)
            cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdDelete.Parameters.AddWithValue("@FY", strFY)
            cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdDelete.ExecuteNonQuery()

            ' The grid is blanked only after ExecuteNonQuery succeeds. An exception jumps to L1
            ' and leaves the grid as it was.
            ClearSpread1(Me.sprReconciliationStatementDetails_Sheet1)
            MsgBox("Data Deleted Successfully", vbInformation)
            lblFillFrom.Visible = False
        End If
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatementDetailsofExpensesNotConsidered_btnDelete_Click")
    End Sub

    ''' <summary>
    ''' Blanks the text of each cell inside the non-empty area but keeps the rows, columns and cell
    ''' types. For example, with 3 non-empty rows and 2 non-empty columns it clears 6 cells.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim lngRowCounter As Integer
        Dim lngColCounter As Integer
        For lngRowCounter = 0 To Spread.NonEmptyRowCount - 1
            For lngColCounter = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(lngRowCounter, lngColCounter).Text = ""
            Next
        Next
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Removes the row that has the cursor and marks the form as changed, so closing will offer
        ' a save.
        Me.sprReconciliationStatementDetails_Sheet1.ActiveRow.Remove()
        blnDataChange = True
    End Sub

    Private Sub sprReconciliationStatementDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprReconciliationStatementDetails.Advance
        ' When Advance moves forward, one row is added, for example 10 rows become 11, so entry
        ' can continue past the last row.
        If e.AdvanceNext Then
            Me.sprReconciliationStatementDetails_Sheet1.RowCount = Me.sprReconciliationStatementDetails_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprReconciliationStatementDetails_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReconciliationStatementDetails.CellDoubleClick
        Dim objSheet As SheetView

        objSheet = Me.sprReconciliationStatementDetails_Sheet1
        ' Passes the double-clicked cell's row and column to LoadExcelData, which fills the sheet
        ' starting at that cell.
        LoadExcelData(objSheet, e.Row, e.Column)
        Me.sprReconciliationStatementDetails_Sheet1 = objSheet
    End Sub

    Private Sub sprReconciliationStatementDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReconciliationStatementDetails.Change
        blnDataChange = True
    End Sub

    Private Sub sprReconciliationStatementDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReconciliationStatementDetails.EditChange
        ' The note box is cleared first, so it stays empty for columns whose cell type is not
        ' text. The column's cell type is tested, not the cell's.
        txtNotetext.Text = ""
        If TypeOf (Me.sprReconciliationStatementDetails_Sheet1.Columns.Get(e.Column).CellType) Is TextCellType Then
            txtNotetext.Text = Me.sprReconciliationStatementDetails_Sheet1.Cells(e.Row, e.Column).Text
        End If
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Cancel leaves the grid untouched. With OK, the note text is copied into the active cell,
        ' but only when the active column is a text column.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", vbOKCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If TypeOf (Me.sprReconciliationStatementDetails_Sheet1.Columns.Get(Me.sprReconciliationStatementDetails_Sheet1.ActiveColumnIndex).CellType) Is TextCellType Then
            Me.sprReconciliationStatementDetails_Sheet1.Cells(Me.sprReconciliationStatementDetails_Sheet1.ActiveRowIndex, Me.sprReconciliationStatementDetails_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    Private Sub sprReconciliationStatementDetails_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprReconciliationStatementDetails.EnterCell
        ' Mirrors the entered cell into the note box, following the same text-column rule as
        ' EditChange.
        txtNotetext.Text = ""
        If TypeOf (Me.sprReconciliationStatementDetails_Sheet1.Columns.Get(e.Column).CellType) Is TextCellType Then
            txtNotetext.Text = Me.sprReconciliationStatementDetails_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        Dim objSheet As SheetView
        ' When validation is active, the row index stored in column 4 of the validation grid's
        ' current row selects which row of ActiveSheet has its first-column text recoloured.
        ' Validation then runs again and the validation form is shown again.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).ForeColor = System.Drawing.Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()

        objSheet = Me.sprReconciliationStatementDetails_Sheet1
        ValidateComplienceReport(objSheet)
        Me.sprReconciliationStatementDetails_Sheet1 = objSheet

        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' A single click does nothing. Double-clicks are handled by CellDoubleClick.
    ''' </summary>
    Private Sub sprReconciliationStatementDetails_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReconciliationStatementDetails.CellClick

    End Sub
End Class
