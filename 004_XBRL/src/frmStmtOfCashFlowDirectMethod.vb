' Shows the direct-method cash flow statement in a spread grid and lets the user edit, save,
' delete, print and attach footnotes to cells. On load, each row's column-0 text is kept in that
' cell's Tag, and the visible text is replaced by a label with the same leading spaces. EnterCell
' and the footnote menu read the element name back from that Tag. Edits, footnote changes and
' Delete/Escape clears set blnDataChange, and only a successful save clears it, so FormClosing
' knows when to offer a save. If GetFormStatus reports the form as already open, save and delete
' are disabled; otherwise setFormStatus records it, and every close calls deleteFormStatus.
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class frmStmtOfCashFlowDirectMethod
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents sprStmtOfCashFlowDirtMethod As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprStmtOfCashFlowDirtMethod_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents lblIncomeStatement As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Unsaved-change flag: set by grid edits, key clears and footnote Ok/Clear, cleared only after
    ''' a successful save, and read by FormClosing.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Cell targeted by the footnote panel, captured when the context menu item is clicked and used
    ''' later by btnOk and btnClear.
    ''' </summary>
    Dim intFootNoteRow As Integer, intFootNoteCol As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' Errors from the save are logged and reported to the user, with no change to
    ''' blnDataChange when SaveVerticleSpreadDetails fails.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The result comes from blnSaved, read right after this call, not from a return value.
        SaveVerticleSpreadDetails(sprStmtOfCashFlowDirtMethod_Sheet1, "CashFlowDirectMethod")
        ' Cleared only when blnSaved is True, so closing after an unsuccessful save prompts
        ' again.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmStmtOfCashFlowDirectMethod _ btnSave_Click")
        MsgBox("Data not Saved")
        ' Resume clears the error and leaves through Exit Sub, so the error message is the only
        ' feedback.
        Resume L0
    End Sub

    Private Sub LoadCashFlowDirectMethod()
        On Error GoTo L1
        LoadVerticleSpreadDetails(sprStmtOfCashFlowDirtMethod_Sheet1, "CashFlowDirectMethod")
        ' lblFillFrom mirrors blnLoadFromSave as it stands after the load, so it is both shown and
        ' hidden here.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmStmtOfCashFlowDirectMethod _ LoadCashFlowDirectMethod")
        Resume L0
    End Sub

    Private Sub frmStmtOfCashFlowDirectMethod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A second instance opened with save disabled never prompts, even with unsaved edits.
        If blnDataChange And btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The save handler is called directly; the close is never cancelled, so a failed
                ' save still closes the form.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, whichever branch the status check took during Load.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmStmtOfCashFlowDirectMethod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True

        lblIncomeStatement.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        ' The form and the grid's gray area both use the shared intRed/intGreen/intBlue colour.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprStmtOfCashFlowDirtMethod_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        LockFormulaFields(sprStmtOfCashFlowDirtMethod, 1, 2)
        Dim intRow As Integer, intChar As Integer
        Dim strElementName, strSpaces As String
        Dim intMatchedRow As Integer = -1
        strSpaces = ""
        ' Labels are rewritten here, before LoadCashFlowDirectMethod runs, so the Tag values exist
        ' before any cell event needs them.
        For intRow = 0 To sprStmtOfCashFlowDirtMethod_Sheet1.NonEmptyRowCount - 1
            strSpaces = ""
            strElementName = sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).Text
            ' Counts leading spaces to keep the indentation: "  Cash receipts" gives strSpaces =
            ' two spaces and the trimmed name "Cash receipts".
            For intChar = 0 To strElementName.Length - 1
                If strElementName.Substring(intChar, 1) = " " Then
                    strSpaces = strSpaces & " "
                Else
                    Exit For
                End If
            Next
            ' The Tag holds the raw text, leading spaces included; readers trim it before use.
            sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).Tag = strElementName
            ' Each matching row turns yellow, but intMatchedRow keeps only the last match for the
            ' active-cell jump below.
            If strSearchedElement = strElementName.Trim Then
                sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intMatchedRow = intRow
            End If
            ' GetLabel receives the trimmed name and the saved spaces, so the displayed label
            ' keeps the row's indentation.
            sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).Text = GetLabel(strElementName.Trim, strSpaces, False)

            ' A row whose trimmed name appears in dtMandatory gets " -  (Mandatory)" appended and
            ' blue text; the Tag is unchanged.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).Text = sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next


        ' Any value other than Standalone or Consolidated leaves the header text as it is.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblIncomeStatement.Text = lblIncomeStatement.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblIncomeStatement.Text = lblIncomeStatement.Text & " : Consolidated "

        End If
        LoadCashFlowDirectMethod()
        If intMatchedRow <> -1 Then
            ' Column 1 is used because column 0 only holds labels.
            sprStmtOfCashFlowDirtMethod_Sheet1.SetActiveCell(intMatchedRow, 1)
        End If
        ' An error anywhere above jumps to L1 and skips this check, so the form is neither locked
        ' nor recorded.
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


L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmStmtOfCashFlowDirectMethod _ frmStmtOfCashFlowDirectMethod_Load")
        Resume L0
    End Sub

    Private Sub sprStmtOfCashFlowDirtMethod_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprStmtOfCashFlowDirtMethod.CellDoubleClick
        ' Column 0 holds labels, so only the value columns pass their row and column to
        ' LoadExcelData.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprStmtOfCashFlowDirtMethod_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprStmtOfCashFlowDirtMethod_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprStmtOfCashFlowDirtMethod.EditChange
        ' Any in-cell edit counts as a change, even one that ends with the original value.
        blnDataChange = True
    End Sub
    Private Sub sprStmtOfCashFlowDirtMethod_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprStmtOfCashFlowDirtMethod.EnterCell
        ' Row -1 is skipped, since no element row is entered.
        If e.Row = -1 Then Exit Sub

        Dim strElementName As String = ""
        strElementName = sprStmtOfCashFlowDirtMethod_Sheet1.Cells(e.Row, 0).Tag.Trim
        ' With an empty Tag, txtRule and txtDefination keep the text of the previous row.
        If strElementName = "" Then Exit Sub
        ' The rule is looked up under "CashFlowStatementDirect", a different key from the
        ' "CashFlowDirectMethod" used to save and load.
        txtRule.Text = LoadRule(strElementName, False, "CashFlowStatementDirect")
        txtDefination.Text = LoadLabelDefination(strElementName, False)
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title joins the form caption and the current fiscal year.
        PrintSpreadSheet(sprStmtOfCashFlowDirtMethod, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Label cells in column 0 cannot carry a footnote.
        If sprStmtOfCashFlowDirtMethod_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        intFootNoteRow = sprStmtOfCashFlowDirtMethod_Sheet1.ActiveRowIndex
        intFootNoteCol = sprStmtOfCashFlowDirtMethod_Sheet1.ActiveColumnIndex
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        grpFootNote.Size = New System.Drawing.Size(510, 230)
        lblElementName.Text = sprStmtOfCashFlowDirtMethod_Sheet1.Cells(sprStmtOfCashFlowDirtMethod_Sheet1.ActiveRowIndex, 0).Tag.trim

        ' Column 1 is the current year (strFY) and column 2 is strPreviousYear; any other column
        ' leaves lblFootNoteFY as it was.
        If sprStmtOfCashFlowDirtMethod_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprStmtOfCashFlowDirtMethod_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        ' The panel opens with the cell's existing Note, so Ok with no edits keeps it.
        txtFootNote.Text = sprStmtOfCashFlowDirtMethod_Sheet1.Cells(sprStmtOfCashFlowDirtMethod_Sheet1.ActiveRowIndex, sprStmtOfCashFlowDirtMethod_Sheet1.ActiveColumnIndex).Note
    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Writes to the cell chosen from the menu, even if the user moved in the grid meanwhile.
        sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        ' Footnotes count as data, so a changed note also triggers the save prompt on close.
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Removes the note at the captured cell, not at the current active cell.
        sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hides the panel without touching the note or blnDataChange.
        grpFootNote.Visible = False
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblIncomeStatement.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        ' The shared connection is rebuilt from strRegConnectionString only when it is Closed or
        ' Broken; otherwise the open one is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Dim cmDelTbl As SqlCommand
        ' The delete is limited to the current company, fiscal year and report nature, so other
        ' years and reports keep their rows.
        StrSql = "Delete From [CashFlowDirectMethod] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        cmDelTbl = New SqlCommand(StrSql, cnDraleTix)
        cmDelTbl.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' A Nothing strFY is sent as an empty string.
        cmDelTbl.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmDelTbl.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmDelTbl.ExecuteNonQuery()
        ' The grid is cleared only after ExecuteNonQuery succeeds; an error jumps to L1, which
        ' logs without a message to the user.
        ClearSpread(sprStmtOfCashFlowDirtMethod_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmStmtOfCashFlowDirectMethod - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprStmtOfCashFlowDirtMethod_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprStmtOfCashFlowDirtMethod.KeyDown
        Dim intActiveRow As Integer = sprStmtOfCashFlowDirtMethod_Sheet1.ActiveRowIndex
        Dim intActiveCol As Integer = sprStmtOfCashFlowDirtMethod_Sheet1.ActiveColumnIndex
        ' Delete or Escape empties the active cell only when it is selected and unlocked, so
        ' locked cells keep their text.
        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape) AndAlso (sprStmtOfCashFlowDirtMethod_Sheet1.IsSelected(intActiveRow, intActiveCol) And sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intActiveRow, intActiveCol).Locked = False) Then
            sprStmtOfCashFlowDirtMethod_Sheet1.Cells(intActiveRow, intActiveCol).ResetText()
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(sender As Object, e As EventArgs)
        If blnValidateData = True Then
            ' Column 4 of the validation grid's active row gives a row index into ActiveSheet,
            ' whose column-0 cell is tinted light blue.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation window is closed, the sheet is validated again, and the window is shown
        ' and brought to the front.
        frmValidation.Close()
        ValidateSheet(sprStmtOfCashFlowDirtMethod_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprStmtOfCashFlowDirtMethod_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprStmtOfCashFlowDirtMethod.CellClick

    End Sub
End Class
