' Lets the user load, edit, save, delete, print and check the rows listing expenses not considered
' in cost accounts, kept per company, year and report type in [Cost -
' ProfitReconciliationDetailsOfExpensesNotConsideredDetails]. Load fills the year combo, registers
' the form in the shared open-form status and fills the grid, and each change of year clears the
' grid text and reloads it. Grid edits and note changes set blnDataChange, which FormClosing
' checks to offer a save and which a successful save clears. Validate compares the grid with the
' summary amount in [Cost - ProfitReconciliation] and lists findings on frmValidation, whose
' PeachPuff cell marks decide when the note-text box mirrors a cell.
Imports System.Data.SqlClient
Public Class frmCostProfitReconciliationDetailsOfExpensesNotConsidered
    ''' <summary>
    ''' Year shown in the group box caption, taken from the combo once during Load.
    ''' </summary>
    Dim DiscloserFY As String
    ''' <summary>
    ''' Unsaved-change flag, set by grid edits and footnote changes and read by FormClosing.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Any failure is logged and the user is told. The grid and lblFillFrom are
        ' left as they were.
        On Error GoTo L1
        'Called to Delete All Records of Form
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The shared connection is rebuilt and opened only when it is closed or broken, so an
            ' already open connection is reused as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' The delete filters on strFY and not on the combo, so it removes the current year's
            ' rows even while the previous year is shown.
            StrSql = "Delete From [Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

            Dim cmdTemp As New SqlCommand(StrSql, cnDraleTix)
            cmdTemp.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdTemp.Parameters.AddWithValue("@FY", strFY)
            cmdTemp.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdTemp.ExecuteNonQuery()

            ' Only cell text is blanked; rows, notes and colours stay in the grid.
            ClearSpread1(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostProfitReconciliationDetailsOfExpensesNotConsidered - btnDelete_Click")
        MsgBox("Data not Deleted", MsgBoxStyle.Critical)
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(Me.sprDetailsOfExpensesNotConsideredInCostAccounts, Me.Text & "For F.Y." & Me.cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The status of this call is read from blnSaved rather than from a return value. An error
        ' here is only logged, and no message is shown.
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1, cboFY.Text, "[Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails]", -1)

        ' The flag is cleared only when blnSaved is set, so closing afterwards won't prompt
        ' again.

        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
            Exit Sub
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostProfitReconciliationDetailsOfExpensesNotConsidered_ btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' A Yes answer runs the save handler, but closing goes on whatever the save result is. The
    ''' open-form status is removed on every close, including when Load found the form already open
    ''' elsewhere.
    ''' </summary>
    Private Sub frmCostProfitReconciliationDetailsOfExpensesNotConsidered_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostProfitReconciliationDetailsOfExpensesNotConsidered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtCheckrow As Integer

        'To set the Form width as MainForm Width
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        frmMainForm.pnlMain.Visible = True

        ' Each colour part goes through CType to Byte, so values outside 0 to 255 raise an
        ' overflow here.
        Me.BackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.GrayAreaBackColor = Me.BackColor

        cboFY.Items.Clear()
        ' The current year is item 0 and the previous year is item 1. Validate relies on this when
        ' it picks CYAmount or PYAmount.
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)
        ' Moving from no selection to index 0 raises SelectedIndexChanged, which clears and loads
        ' the grid the first time.
        cboFY.SelectedIndex = 0

        dtCheckrow = -1

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        If dtCheckrow <> -1 Then
            Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.SetActiveCell(dtCheckrow, 1)
        End If

        ' When the status shows the form open on another machine, the grid is disabled, so edits,
        ' validation marks and note text can't reach it from here.
        If GetFormStatus(Me.Name) Then
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprDetailsOfExpensesNotConsideredInCostAccounts.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprDetailsOfExpensesNotConsideredInCostAccounts.Enabled = True
        End If


        ' The index is already 0, so this assignment does not raise SelectedIndexChanged again.
        cboFY.SelectedIndex = 0

        grpDetailsOfExpensesNotConsideredInCostAccounts.Visible = True
        grpDetailsOfExpensesNotConsideredInCostAccounts.BringToFront()
        DiscloserFY = cboFY.Text
        grpDetailsOfExpensesNotConsideredInCostAccounts.Text = "Details Of Expenses Not Considered In Cost Accounts For FY : " + DiscloserFY

        ' Leaves 260 pixels of the main form's height for other controls. For example, a 900-pixel
        ' main form gives a 640-pixel group box.
        grpDetailsOfExpensesNotConsideredInCostAccounts.Height = frmMainForm.Height - (80 + 100)
        grpDetailsOfExpensesNotConsideredInCostAccounts.Height = grpDetailsOfExpensesNotConsideredInCostAccounts.Height - 80

        ClearSpread(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1, 0)
        ' A second load after the one raised by the combo selection, so the grid ends up showing
        ' the selected year's rows.
        LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1, cboFY.Text, "[Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails]", -1)

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Puts the footnote text on the cell that is active when OK is pressed, which may differ
        ' from the cell the box was opened for.
        sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveRowIndex, sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing stores an empty note instead of removing the cell, and it still counts as an
        ' unsaved change.
        sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveRowIndex, sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            ' Text is written back only to a cell that validation marked PeachPuff, so confirming
            ' on any other cell changes nothing.
            If sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveRowIndex, sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveRowIndex, sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            End If
        End If
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ' ClearSpread1 blanks only the non-empty area before the reload, so leftover rows from the
        ' other year show as empty.
        ClearSpread1(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1)
        LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1, cboFY.Text, "[Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails]", -1)
    End Sub

    Private Sub sprDetailsOfExpensesNotConsideredInCostAccounts_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsOfExpensesNotConsideredInCostAccounts.Advance
        ' Each forward move off the grid's end adds one row, so typing can go on without adding
        ' rows by hand. This change does not set blnDataChange.
        If e.AdvanceNext Then
            sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.RowCount = sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Walks only the NonEmptyRowCount by NonEmptyColumnCount block. On an empty sheet both counts
    ''' are 0 and nothing runs.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim X, Y As Integer
        For X = 0 To Spread.NonEmptyRowCount - 1
            For Y = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(X, Y).Text = ""
            Next
        Next
    End Sub

    Private Sub sprDetailsOfExpensesNotConsideredInCostAccounts_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsOfExpensesNotConsideredInCostAccounts.CellDoubleClick
        ' Column 0 holds the row caption, so only value columns open the Excel import.
        If e.Column = 0 Then Exit Sub

        LoadExcelData(Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprDetailsOfExpensesNotConsideredInCostAccounts_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetailsOfExpensesNotConsideredInCostAccounts.EditChange
        blnDataChange = True
        Me.txtNotetext.Text = ""

        ' Only column 0 is examined. A PeachPuff caption cell is copied into txtNotetext so it can
        ' be corrected and written back with btnRefresh.
        Select Case e.Column
            Case 0
                If Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(e.Row, 0).BackColor = Color.PeachPuff Then
                    Me.txtNotetext.Text = ""
                    Me.txtNotetext.Text = Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(e.Row, 0).Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every cell entry, so txtNotetext is emptied unless the new cell is a PeachPuff
    ''' column-0 cell.
    ''' </summary>
    Private Sub sprDetailsOfExpensesNotConsideredInCostAccounts_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprDetailsOfExpensesNotConsideredInCostAccounts.EnterCell
        Me.txtNotetext.Text = ""
        Select Case e.Column
            Case 0
                If Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(e.Row, 0).BackColor = Color.PeachPuff Then
                    Me.txtNotetext.Text = ""
                    Me.txtNotetext.Text = Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(e.Row, 0).Text
                End If
        End Select
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim rdTemp As SqlDataReader
        Dim cmdTemp As New SqlCommand
        Dim strExpenses As String
        Dim strExpensesTotal As String
        Dim i As Integer

        ValidationRow = 0
        If blnValidateData Then
            ' When validation data exists, the value in column 4 of the active validation row is
            ' used both to pick the colour and as the row index, so only rows 0 and 1 of
            ' ActiveSheet are recoloured.
            Select Case frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value
                Case 0
                    ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.PeachPuff
                Case 1
                    ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.White
            End Select
        End If

        ' The validation form is closed before it is rebuilt, and the findings list starts again
        ' at row 0.
        frmValidation.Close()

        ValidationRow = 0

        strExpenses = ""

        ' Reads the summary row of the AmountOfExpensesnotConsideredInCostAccounts element, which
        ' holds both the current-year and previous-year amounts.
        StrSql = "Select * From [Cost - ProfitReconciliation] Where FY = @FY And CompanyID = @CompanyID And ElementName = 'AmountOfExpensesnotConsideredInCostAccounts' " & " And ReportType = @ReportType"

        ' The shared connection is used as it is, so this reader needs cnDraleTix to be open
        ' already.
        cmdTemp = New SqlCommand(StrSql, cnDraleTix)
        cmdTemp.Parameters.AddWithValue("@FY", strFY)
        cmdTemp.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdTemp.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        rdTemp = cmdTemp.ExecuteReader

        If rdTemp.Read Then
            ' The query always filters on strFY. The combo only picks CYAmount or PYAmount. If it
            ' matches neither year, strExpenses stays empty and the check runs as if nothing was
            ' reported.
            If Trim(cboFY.Text) = strFY Then
                strExpenses = IIf(IsDBNull(rdTemp.Item("CYAmount")), "", rdTemp.Item("CYAmount"))
            ElseIf Trim(cboFY.Text) = strPreviousYear Then
                strExpenses = IIf(IsDBNull(rdTemp.Item("PYAmount")), "", rdTemp.Item("PYAmount"))
            End If
        End If

        ' The reader is closed before the grid is examined, so the shared connection is free for
        ' the label and rule lookups below.
        rdTemp.Close()

        ActiveSheet = sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1

        ' Three cases raise a finding: a summary amount with an empty grid, a summary amount that
        ' differs from the grid total, and grid rows with no summary amount. A missing amount with
        ' an empty grid raises nothing.
        If strExpenses <> "" Then
            If sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.NonEmptyRowCount = 0 Then
                ' The validation sheet grows one row at a time, only when ValidationRow passes its
                ' last row.
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                End If

                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DetailsOfExpensesNotConsideredInCostAccountsTable", "", False)
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("DetailsOfExpensesNotConsideredInCostAccountsTable", True, "")
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = cboFY.Text
                frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight

                ValidationRow += 1
            Else
                strExpensesTotal = 0
                ' Sums column 1 of every non-empty row. For example, rows of 200 and 250 against a
                ' summary of 500 give a total of 450, so a mismatch row is added.
                For i = 0 To sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.NonEmptyRowCount - 1
                    ' strExpensesTotal is a String, so each pass turns the running total back into text. Val
                    ' reads it as a number for the next addition, e.g. "100.5" + 200 gives
                    ' "300.5".
                    strExpensesTotal = Val(strExpensesTotal) + (sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.Cells(i, 1).Value)
                Next

                ' Both sides go through Val, so non-numeric text counts as 0 in the comparison.
                If Val(strExpenses) <> Val(strExpensesTotal) Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If

                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("AmountOfExpensesnotConsideredInCostAccounts", "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("AmountOfExpensesnotConsideredInCostAccounts", True, "")
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = cboFY.Text
                    frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight

                    ValidationRow += 1
                End If
            End If
        Else
            If sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.NonEmptyRowCount > 0 Then
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                End If

                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DetailsOfExpensesNotConsideredInCostAccountsTable", "", False)
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("DetailsOfExpensesNotConsideredInCostAccountsTable", True, "")
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = cboFY.Text
                frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight

                ValidationRow += 1
            End If
        End If

        ' The validation form is shown even when no finding was added.
        frmValidation.Label1.Visible = False
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The active row is removed only while the grid has focus, so the menu item does nothing
        ' from other controls. Removing a row does not set blnDataChange.
        If Me.ActiveControl.Equals(Me.sprDetailsOfExpensesNotConsideredInCostAccounts) Then
            Me.sprDetailsOfExpensesNotConsideredInCostAccounts_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    Private Sub sprDetailsOfExpensesNotConsideredInCostAccounts_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDetailsOfExpensesNotConsideredInCostAccounts.Change
        blnDataChange = True
    End Sub

    Private Sub sprDetailsOfExpensesNotConsideredInCostAccounts_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsOfExpensesNotConsideredInCostAccounts.CellClick

    End Sub
End Class
