' Edits the statement of profit and loss as a Spread grid: column 0 names the element, column 1
' holds the current-year amount and column 2 the previous-year amount. On load, each label cell's
' raw text (the element name with leading spaces) moves into the cell's Tag and is replaced by a
' display label with the same indent; every later handler reads that Tag to learn which element a
' row stands for. Values are loaded and saved through shared helpers keyed by
' "IncomeStatementMain", and a fill button copies amounts from two schedule tables into fixed
' rows. blnDataChange tracks unsaved edits for the close prompt, and a shared form-status record
' makes a second open instance read-only.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Security.Cryptography
Imports System.Resources
Imports System.Data.OleDb
Public Class frmIncomeStatementMain
    ''' <summary>
    ''' Set by cell edits, Delete/Escape clears and footnote changes, and cleared only by a
    ''' successful save. FormClosing reads it to decide whether to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell the footnote panel was opened for. OK and Clear write to this
    ''' stored cell, not the active cell, so moving the selection while the panel is open does not
    ''' move the note elsewhere.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteCol As Integer

    ''' <summary>
    ''' The form opens as an MDI child of frmMainForm.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' In the label column, the two row sets match the rows btnFillFromSchedules fills from the
    ''' notes table and from the additional-details table. Moving a row in the grid means changing
    ''' both places. The element name goes into the shared strSearchedElement before the detail form
    ''' is shown. Other label rows do nothing. A double-click on an amount column passes the sheet
    ''' and cell position to XBRLCostAudit.LoadExcelData instead.
    ''' </summary>
    Private Sub sprIncomeStatement_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIncomeStatement.CellDoubleClick
        If e.Column = 0 Then
            Select Case e.Row
                Case 3 To 5, 15, 21 To 22, 28, 30, 39
                    strSearchedElement = sprIncomeStatement_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim
                    frmNotesSubClassificationIncomeExpense.Show()
                    frmNotesSubClassificationIncomeExpense.BringToFront()
                Case 20, 33, 34, 36
                    strSearchedElement = sprIncomeStatement_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim
                    frmAdditionalDetIncomeTaxStmt.Show()
                    frmAdditionalDetIncomeTaxStmt.BringToFront()
            End Select
        Else
            XBRLCostAudit.LoadExcelData(sprIncomeStatement_Sheet1, e.Row, e.Column)
        End If
    End Sub
    ''' <summary>
    ''' Shows the rule and the label definition of the entered row's element, using the untrimmed
    ''' name stored in the Tag during load. Header row -1 and rows whose Tag trims to empty skip
    ''' both lookups.
    ''' </summary>
    Private Sub sprIncomeStatement_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprIncomeStatement.EnterCell
        Dim strSearchElement As String = ""
        If e.Row <> -1 Then
            strSearchElement = sprIncomeStatement_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strSearchElement <> "" Then
                txtRule.Text = LoadRule(strSearchElement, False, "StatementOfProfitAndLoss")
                txtDefination.Text = LoadLabelDefination(strSearchElement, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The outcome is read from the shared blnSaved flag after the helper returns.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Handler
        SaveVerticleSpreadDetails(sprIncomeStatement_Sheet1, "IncomeStatementMain")
        ' The flag is cleared only on success, so closing after a "Data Not Saved" message
        ' prompts again.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Exit_Handler:
        Exit Sub
' Any runtime error in the save is logged under this method's name and reported as not saved.
' blnDataChange stays set.
Err_Handler:
        LogError(Err.Description, "frmIncomeStatementMain _ btnSave_Click")
        MsgBox("Data Not Saved")
        Resume Exit_Handler
    End Sub


    ''' <summary>
    ''' Fills the grid from saved data. blnLoadFromSave decides whether the "filled from" label
    ''' shows, so it reflects whether saved data existed. Errors are only logged.
    ''' </summary>
    Private Sub LoadIncomeStatement()
        On Error GoTo Err_Handler
        LoadVerticleSpreadDetails(sprIncomeStatement_Sheet1, "IncomeStatementMain")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmIncomeStatementMain _ LoadIncomeStatement")
        Resume Exit_Handler
    End Sub


    ''' <summary>
    ''' A save is offered only when there are unsaved changes and this instance may save, so a
    ''' read-only second instance never prompts. The save runs before closing goes on, and closing
    ''' is not cancelled if it fails.
    ''' </summary>
    Private Sub frmIncomeStatementMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange And btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, whatever the answer to the prompt, and removes this form's
        ' open-status record.
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Load order matters. Labels are rewritten and Tags set before the saved values are loaded.
    ''' The search highlight is found during the label pass and applied after loading. The
    ''' form-status check comes last and decides whether saving is allowed.
    ''' </summary>
    Private Sub frmIncomeStatementMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        frmMainForm.pnlMain.Visible = True
        Dim intSearchElementRow As Integer = -1
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        LockFormulaFields(sprIncomeStatement, 1, 2)

        Dim i, j As Integer
        Dim strText As String
        Dim strSpace As String = ""
        ' Counts each label's leading spaces to keep its indent. For example, "  OtherIncome"
        ' gives strSpace = two spaces, the Tag keeps "  OtherIncome", and GetLabel is called with
        ' "OtherIncome" and the two spaces. Only rows up to NonEmptyRowCount get a Tag.
        For i = 0 To sprIncomeStatement_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strText = sprIncomeStatement_Sheet1.Cells(i, 0).Text
            ' Stops at the first non-space character. Text made only of spaces gives a strSpace as
            ' long as the text, and empty text gives none.
            For j = 0 To strText.Length - 1
                If strText.Substring(j, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            ' Stores the raw name before the display text overwrites it. Readers of the Tag trim
            ' it themselves.
            sprIncomeStatement_Sheet1.Cells(i, 0).Tag = strText
            ' The element searched from another form is painted yellow, and its row is remembered
            ' so the active cell can be placed there once values are loaded.
            If strSearchedElement = strText.Trim Then
                sprIncomeStatement_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intSearchElementRow = i
            End If
            sprIncomeStatement_Sheet1.Cells(i, 0).Text = GetLabel(strText.Trim, strSpace, False)
            ' Elements listed in dtMandatory get a " -  (Mandatory)" suffix on the displayed label
            ' only. The Tag keeps the bare name.
            If dtMandatory.Select("ElementName ='" & strText.Trim & "'").Length > 0 Then
                sprIncomeStatement_Sheet1.Cells(i, 0).Text = sprIncomeStatement_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If

        Next

        ' The title gets a Standalone or Consolidated suffix. Any other report type leaves it
        ' unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblIncomeStatement.Text = lblIncomeStatement.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblIncomeStatement.Text = lblIncomeStatement.Text & " : Consolidated "
        End If
        LoadIncomeStatement()
        If intSearchElementRow <> -1 Then
            ' Places the cursor on the current-year amount of the highlighted row.
            sprIncomeStatement_Sheet1.SetActiveCell(intSearchElementRow, 1)
        End If

        ' A true result means the form is already recorded as open, so this instance gets save and
        ' delete disabled and a red notice. Because FormClosing checks btnSave.Enabled, this
        ' instance never offers a save.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            ' Records this instance as the open one. deleteFormStatus in FormClosing removes the
            ' record.
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmIncomeStatementMain_Load")
        Resume Exit_Handler

    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' Prints the grid with a title built from the form caption and the current financial year.
        PrintSpreadSheet(sprIncomeStatement, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub
    ''' <summary>
    ''' Footnotes apply only to amount cells, so the label column is ignored. The year label shows
    ''' strFY for column 1 and strPreviousYear for column 2. Any other column leaves the year label
    ''' as it was. The cell's existing note is loaded for editing, and the target cell is captured
    ''' for OK and Clear.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprIncomeStatement_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        intFootNoteRow = sprIncomeStatement_Sheet1.ActiveRowIndex
        intFootNoteCol = sprIncomeStatement_Sheet1.ActiveColumnIndex
        lblElementName.Text = sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, 0).Tag.trim
        If sprIncomeStatement_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprIncomeStatement_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Note
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note is written to the cell the panel was opened for.
        sprIncomeStatement_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        ' A note change counts as unsaved data, just like a value edit, so closing will offer a
        ' save.
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Removes the note from the captured cell, not the active one, and marks the data as changed.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprIncomeStatement_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Hides the panel without touching the note or the change flag.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Each block reads one element's row for this company, financial year and report type, and
    ''' copies CYAmount into column 1 and PYAmount into column 2. No matching row gives 0 in both
    ''' columns, DBNull gives 0, and Val turns the value into a number. Only the first matching row
    ''' is read. An error stops the remaining blocks, so earlier rows keep the new values and later
    ''' rows keep the old ones. Filling does not set blnDataChange, so the close prompt depends on
    ''' later edits.
    ''' </summary>
    Private Sub btnFillFromSchedules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillFromSchedules.Click
        On Error GoTo Err_Handler
        Dim cmd As New SqlClient.SqlCommand
        Dim dr As SqlDataReader

        ' These nine queries read the notes table into rows 3, 4, 5, 15, 21, 22, 28, 30 and 39,
        ' the same rows whose label double-click opens the notes form.
        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'RevenueFromSaleOfProducts'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' Only FY is bound as a parameter. CompanyID and ReportType are joined into the text as
        ' numbers.
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(3, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(3, 2).Value = 0
        End If
        ' The reader is closed before the next command runs on the same connection.
        dr.Close()

        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'RevenueFromSaleOfServices'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(4, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(4, 2).Value = 0
        End If
        dr.Close()
        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'OtherOperatingRevenues'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(5, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(5, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'OtherIncome'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(15, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(15, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(15, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(15, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'EmployeeBenefitExpense'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(21, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(21, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(21, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'FinanceCosts'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(22, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(22, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(22, 2).Value = 0
        End If
        dr.Close()

        ' The parentheses around this single condition do not change the filter. It behaves like
        ' the other blocks.
        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And (ElementName = 'ExpenditureOnProductionTransportationAndOtherExpenditurePertainingToExplorationAndProductionActivities' ) And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(28, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(28, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(28, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(28, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'OtherExpenses'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(30, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(30, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(30, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(30, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'CurrentTax'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(39, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(39, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(39, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(39, 2).Value = 0
        End If
        dr.Close()

        ' These four queries read AdditionalDetailsIncomeStatement into rows 20, 33, 34 and 36,
        ' the rows whose label double-click opens the additional-details form.
        StrSql = "Select * From [AdditionalDetailsIncomeStatement] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'ChangesInInventoriesOfFinishedGoodsWorkInProgressAndStockInTrade'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(20, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(20, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(20, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(20, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [AdditionalDetailsIncomeStatement] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'PriorPeriodItemsBeforeTax'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(33, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(33, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(33, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(33, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [AdditionalDetailsIncomeStatement] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'ExceptionalItemsBeforeTax'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(34, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(34, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(34, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(34, 2).Value = 0
        End If
        dr.Close()

        StrSql = "Select * From [AdditionalDetailsIncomeStatement] Where FY = @FY" _
        & " And CompanyID =" & intCompanyID.ToString & " And ElementName = 'ExtraordinaryItemsBeforeTax'  And ReportType =" & intNatureOfReport.ToString

        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        dr = cmd.ExecuteReader()
        If dr.Read Then
            sprIncomeStatement_Sheet1.Cells(36, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), 0, dr("CYAmount")))
            sprIncomeStatement_Sheet1.Cells(36, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), 0, dr("PYAmount")))
        Else
            sprIncomeStatement_Sheet1.Cells(36, 1).Value = 0
            sprIncomeStatement_Sheet1.Cells(36, 2).Value = 0
        End If
        dr.Close()

        ' Shown once every block has finished, whether or not any rows were found.
        lblFillFrom.Text = "Filled From Schedules"
        lblFillFrom.Visible = True

Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmIncomeStatementMain - btnFillFromSchedules_Click")
        ' Reports a partial fill, since the blocks before the failure have already written their
        ' rows.
        MsgBox("Data could not be filled from schedules completely.", MsgBoxStyle.Exclamation)
        Resume Exit_Handler

    End Sub

    ''' <summary>
    ''' After confirmation, deletes every saved row of IncomeStatementMain for this company,
    ''' financial year and report type, then clears the grid. blnDataChange is left untouched.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        If MsgBox("Do you want to delete All Data saved in the " & lblIncomeStatement.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' A closed or broken shared connection is replaced with a new one built from
        ' strRegConnectionString before the delete runs.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [IncomeStatementMain] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.ExecuteNonQuery()
        ClearSpread(sprIncomeStatement_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        ' With the saved data gone, the "filled from" label is hidden.
        lblFillFrom.Visible = False
Exit_Handler:
        Exit Sub

Err_Handler:
        LogError(Err.Description, "frmIncomeStatementMain - btnDelete_Click")
        ' Errors are only logged. No message tells the user the delete failed.
        Resume Exit_Handler

    End Sub

    Private Sub sprIncomeStatement_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncomeStatement.EditChange
        ' Any in-cell edit marks the grid as having unsaved changes.
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Delete and Escape both clear the text of the active cell, but only when it is selected and
    ''' not locked. Locked cells, and keys other than these two, are ignored.
    ''' </summary>
    Private Sub sprIncomeStatement_KeyDown(ByVal sender As Object, ByVal e As Windows.Forms.KeyEventArgs) Handles sprIncomeStatement.KeyDown
        Dim iCurrRow As Integer
        Dim iCurrCol As Integer

        iCurrRow = sprIncomeStatement_Sheet1.ActiveRowIndex
        iCurrCol = sprIncomeStatement_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If (sprIncomeStatement_Sheet1.IsSelected(iCurrRow, iCurrCol) And sprIncomeStatement_Sheet1.Cells(iCurrRow, iCurrCol).Locked = False) Then

                sprIncomeStatement_Sheet1.Cells(iCurrRow, iCurrCol).ResetText()
                blnDataChange = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' When blnValidateData is set, the label cell is painted a light violet. Its row index is
    ''' taken from column 4 of the validation grid's active row, and the cell is found in
    ''' ActiveSheet. The validation window is then closed, the sheet is checked again, and the
    ''' window is reopened in front.
    ''' </summary>
    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidatePLSheet(sprIncomeStatement_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprIncomeStatement_CellClick(sender As Object, e As CellClickEventArgs) Handles sprIncomeStatement.CellClick
    End Sub
End Class
