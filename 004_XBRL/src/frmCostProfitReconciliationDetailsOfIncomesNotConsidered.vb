' Edits a table of incomes not considered in cost accounts for one financial year, chosen from a
' combo that holds the current and previous year. The shared helpers load and save the sheet by
' table name and DiscloserFY, and the form sets DiscloserFY from the combo before each load, so a
' save writes to the year last loaded. The edit, change and row-removal handlers set a dirty flag,
' and that flag drives the save prompts on a year change and on close. When GetFormStatus reports
' the form as already open, the sheet, Save and Delete are disabled; otherwise this instance
' records itself, and the record is deleted on close. Validation compares the sheet total with the
' amount stored in the profit reconciliation table and lists any mismatch in frmValidation.
Imports System.Windows.Forms.Form
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.Sql


Public Class frmCostProfitReconciliationDetailsOfIncomesNotConsidered
    ''' <summary>
    ''' Set by EditChange, Change and row removal, and cleared only by btnSave_Click. FormClosing reads it
    ''' to decide whether to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' The year passed to the load and save helpers, taken from CboFY.Text only when a load
    ''' happens, so it always names the year currently shown on the sheet.
    ''' </summary>
    Dim DiscloserFY As String

    Public Sub New()
        InitializeComponent()
        ' The default instance of the main form becomes the MDI parent, so this form opens inside
        ' the main window.
        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' Blanks the text of every cell inside the non-empty area but keeps the rows, cell types and
    ''' tags. For example, 3 used rows by 2 used columns clears 6 cells, and an empty sheet with
    ''' both counts at 0 runs neither loop.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim row As Integer
        Dim column As Integer
        ' A For loop reads its end value once, so blanking cells while looping does not shrink the
        ' range being cleared.
        For row = 0 To Spread.NonEmptyRowCount - 1
            For column = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(row, column).Text = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' blnSaved is a shared flag set by the save helper. The dirty flag is cleared only on success,
    ''' so after a failed save the close prompt still appears. A runtime error is logged and no
    ''' message box is shown.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        SaveHoriZontalSpreadDetailsWithHeader(SprProfitReconciliationIncomeNotConsider_Sheet1, DiscloserFY, "[Cost - ProfitReconciliationDetailsOfIncomesNotConsidered]", -1)
        If blnSaved Then blnDataChange = False
        If blnSaved Then
            MsgBox("Saved Successfully", MsgBoxStyle.OkOnly)
        Else
            MsgBox("Data not Saved", MsgBoxStyle.OkOnly)
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostProfitReconciliationDetailsOfIncomesNotConsidered_btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' The prompt appears only when there are changes and Save is enabled, so a read-only instance
    ''' never asks. Answering No discards the edits, and the close is never cancelled.
    ''' </summary>
    Private Sub frmProfitReconciliationIncome_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, after any save the user chose.
        Call deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' The order of steps matters. The combo must be filled and set to index 0 before
    ''' LoadPRIncomesNotConsidered reads CboFY.Text. Setting SelectedIndex also raises
    ''' CboFY_SelectedIndexChanged, which loads the sheet once before the explicit call loads it
    ''' again. The dirty flag is still False at that point, so no prompt appears.
    ''' </summary>
    Private Sub frmCostProfitReconciliationDetailsOfIncomesNotConsidered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True

        ' The form colour comes from shared RGB values, and the sheet's gray area is matched to
        ' it.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprProfitReconciliationIncomeNotConsider_Sheet1.GrayAreaBackColor = Me.BackColor
        lblAuditorsReport.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)

        ' Index 0 holds the current year and index 1 the previous year. btnValidate compares the
        ' combo text with these same strings to choose CYAmount or PYAmount.
        CboFY.Items.Clear()
        CboFY.Items.Add(strFY)
        CboFY.Items.Add(strPreviousYear)

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " ( Consolidated )"
        End If

        CboFY.SelectedIndex = 0
        Call LoadPRIncomesNotConsidered()
        ' The status check runs after loading, so a second instance still shows the data but
        ' cannot change, save or delete it.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            SprProfitReconciliationIncomeNotConsider.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            SprProfitReconciliationIncomeNotConsider.Enabled = True
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostProfitReconciliationDetailsOfIncomesNotConsidered_sprPRIncomesNotConsidered_Load")
        Resume L0
    End Sub
    ''' <summary>
    ''' Sets the year, shows the panel, then clears and reloads the sheet. Clearing first means
    ''' cells the loader does not write show no text left from another year.
    ''' </summary>
    Private Sub LoadPRIncomesNotConsidered()
        On Error GoTo L1

        DiscloserFY = CboFY.Text

        PanelProfitReconciliationIncomeNotConsider.Visible = True
        PanelProfitReconciliationIncomeNotConsider.BringToFront()

        ClearSpread1(SprProfitReconciliationIncomeNotConsider.ActiveSheet)
        LoadHorizontalSpreadDetailsWithHeader(SprProfitReconciliationIncomeNotConsider_Sheet1, DiscloserFY, "[Cost - ProfitReconciliationDetailsOfIncomesNotConsidered]", -1)

        ' lblFillFrom is shown only when the loader set blnLoadFromSave. btnDelete hides it again
        ' after the stored rows are removed.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostProfitReconciliationDetailsOfIncomesNotConsidered_LoadPRIncomesNotConsidered")
        Resume L0
    End Sub

    ''' <summary>
    ''' Adds one empty row each time forward navigation runs off the edge of the sheet, so typing
    ''' can continue into a new row. Moving backward adds nothing.
    ''' </summary>
    Private Sub SprProfitReconciliationIncomeNotConsider_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles SprProfitReconciliationIncomeNotConsider.Advance
        If e.AdvanceNext Then
            SprProfitReconciliationIncomeNotConsider_Sheet1.RowCount = SprProfitReconciliationIncomeNotConsider_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' DiscloserFY is used so the printout title names the year that is shown.
        PrintSpreadSheet(Me.SprProfitReconciliationIncomeNotConsider, Me.Text & "For F.Y." & DiscloserFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Column 0 holds the row labels, and the element name sits in the column 0 Tag, so the menu
    ''' does nothing on a label cell. The year label is set only for column 1; in other columns it
    ''' keeps its previous text. The footnote text is read from the active cell's Note.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = Convert.ToString(SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveRowIndex, 0).Tag).Trim
        If SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        End If
        txtFootNote.Text = SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveRowIndex, SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveColumnIndex).Note
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' The check uses the active cell's type, but the RTF shown always comes from cell (1,1).
        If TypeOf SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveRowIndex, SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveColumnIndex).CellType Is RichTextCellType Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.rtxtDisclosure.Rtf = SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(1, 1).Value
        End If
    End Sub

    ''' <summary>
    ''' Removes the stored rows for the company, strFY and the report type. The current year strFY
    ''' is used even when the combo shows the previous year. The sheet text is cleared, but
    ''' blnDataChange is left as it was.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the form?", vbQuestion + vbYesNo) = vbYes Then
            ' Reopens the shared connection only when it is closed or broken, and reuses it
            ' otherwise.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Cost - ProfitReconciliationDetailsOfIncomesNotConsidered] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cm As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cm.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' If(strFY, "") keeps Nothing from being sent as the parameter value.
            cm.Parameters.AddWithValue("@FY", If(strFY, ""))
            cm.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cm.ExecuteNonQuery()
            ClearSpread1(SprProfitReconciliationIncomeNotConsider_Sheet1)
            MsgBox("Data Deleted Successfully", vbInformation)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostProfitReconciliationDetailsOfIncomesNotConsidered - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub CboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFY.SelectedIndexChanged
        ' Each change of year replaces the sheet with the stored rows for that year. Pending
        ' changes are offered for saving to the previous year first.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' The year is updated after the optional save, so that save still goes to the year that
        ' was being edited.
        DiscloserFY = CboFY.Text

        ClearSpread1(SprProfitReconciliationIncomeNotConsider.ActiveSheet)
        LoadHorizontalSpreadDetailsWithHeader(SprProfitReconciliationIncomeNotConsider_Sheet1, DiscloserFY, "[Cost - ProfitReconciliationDetailsOfIncomesNotConsidered]", -1)
    End Sub

    Private Sub SprProfitReconciliationIncomeNotConsider_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprProfitReconciliationIncomeNotConsider.CellDoubleClick
        ' A double-click passes the cell position to LoadExcelData.
        LoadExcelData(SprProfitReconciliationIncomeNotConsider_Sheet1, e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Marks the form dirty on every keystroke. txtNotetext mirrors the cell only when the column's
    ''' cell type is text; for any other type it is left blank.
    ''' </summary>
    Private Sub SprProfitReconciliationIncomeNotConsider_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles SprProfitReconciliationIncomeNotConsider.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        If TypeOf SprProfitReconciliationIncomeNotConsider_Sheet1.Columns.Get(e.Column).CellType Is CellType.TextCellType Then
            txtNotetext.Text = SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    ''' <summary>
    ''' Same mirroring as EditChange, but entering a cell does not mark the form dirty.
    ''' </summary>
    Private Sub SprProfitReconciliationIncomeNotConsider_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles SprProfitReconciliationIncomeNotConsider.EnterCell
        txtNotetext.Text = ""
        If TypeOf SprProfitReconciliationIncomeNotConsider_Sheet1.Columns.Get(e.Column).CellType Is CellType.TextCellType Then
            txtNotetext.Text = SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    ''' <summary>
    ''' Copies txtNotetext back into the active cell only when that cell's background is PeachPuff,
    ''' the colour btnValidate gives to flagged rows. For cells of any other colour, confirming does
    ''' nothing.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim intRes As Integer
        intRes = MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", vbOKCancel)
        If intRes = vbCancel Then Exit Sub
        If SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveRowIndex, SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveRowIndex, SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    ''' <summary>
    ''' ValidationRow is reset to 0, so the new results overwrite the validation sheet from the top.
    ''' The leading block reads column 4 of the validation form's active row as 0 or 1. That value
    ''' picks the colour and is also used as the row index here: row 0 becomes PeachPuff and row 1
    ''' becomes White.
    ''' </summary>
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ValidationRow = 0
        If blnValidateData = True Then
            If frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value = 0 Then
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.PeachPuff
            ElseIf frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value = 1 Then
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.White
            End If
        End If
        frmValidation.Close()
        Dim cm As New SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim strIncomes As String = ""
        ' The query assumes cnDraleTix is already open. One row carries both years' amounts under
        ' FY = strFY, and the combo decides which column is read. If the combo text matches
        ' neither year, strIncomes stays "".
        StrSql = "Select * From [Cost - ProfitReconciliation] Where FY = @FY And CompanyID = @CompanyID And ElementName = 'AmountOfIncomesnotConsideredInCostAccounts' " & " And ReportType = @ReportType"
        cm = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cm.Parameters.AddWithValue("@FY", If(strFY, ""))
        cm.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cm.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dr = cm.ExecuteReader
        If dr.Read Then
            If Trim(CboFY.Text) = strFY Then
                strIncomes = IIf(IsDBNull(dr("CYAmount")), "", dr("CYAmount"))
            ElseIf Trim(CboFY.Text) = strPreviousYear Then
                strIncomes = IIf(IsDBNull(dr("PYAmount")), "", dr("PYAmount"))
            End If
        End If
        dr.Close()

        Dim row As Integer
        ActiveSheet = SprProfitReconciliationIncomeNotConsider_Sheet1
        ' There are three outcomes. With a stored 500 and an empty sheet, the table is reported
        ' missing. With a stored 500 and rows of 200 and 300, the totals match and nothing is
        ' added. With no stored amount but sheet rows present, an entry is added with GetLabel's
        ' third argument set to False.
        If strIncomes <> "" Then
            If SprProfitReconciliationIncomeNotConsider_Sheet1.NonEmptyRowCount = 0 Then
                ' Grows the validation sheet by one row whenever ValidationRow passes its last
                ' row.
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DetailsOfIncomesNotConsideredInCostAccountsTable", "", True)
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("DetailsOfIncomesNotConsideredInCostAccountsTable", True, "")
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = CboFY.Text
                frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight
                ValidationRow = ValidationRow + 1
            Else
                ' The running total is kept as a String and passed through Val on each pass. Only
                ' column 1 is summed, and an empty cell counts as 0. For rows of 200 and 300, the
                ' total goes "0", "200", "500".
                Dim Incomes As String = 0
                For row = 0 To SprProfitReconciliationIncomeNotConsider_Sheet1.NonEmptyRowCount - 1
                    Incomes = Val(Incomes) + SprProfitReconciliationIncomeNotConsider_Sheet1.Cells(row, 1).Value
                Next row

                ' Compares numerically through Val, so "500" and "500.00" count as equal.
                If Val(strIncomes) <> Val(Incomes) Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("AmountOfIncomesNotConsideredInCostAccounts", "", True)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("AmountOfIncomesNotConsideredInCostAccounts", True, "")
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = CboFY.Text
                    frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight
                    ValidationRow = ValidationRow + 1
                End If
            End If
        Else
            If SprProfitReconciliationIncomeNotConsider_Sheet1.NonEmptyRowCount > 0 Then
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DetailsOfIncomesNotConsideredInCostAccountsTable", "", False)
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("DetailsOfIncomesNotConsideredInCostAccountsTable", True, "")
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = CboFY.Text
                frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight
                ValidationRow = ValidationRow + 1
            End If
        End If
        ' The validation form is shown even when no entry was written.
        frmValidation.Label1.Visible = False
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' Deletes the active sheet row only while the spreadsheet has focus, then marks the form dirty
    ''' so the removal is offered for saving.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(Me.SprProfitReconciliationIncomeNotConsider) Then
            SprProfitReconciliationIncomeNotConsider_Sheet1.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    Private Sub SprProfitReconciliationIncomeNotConsider_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles SprProfitReconciliationIncomeNotConsider.Change
        ' Catches committed cell changes that EditChange may not have flagged.
        blnDataChange = True
    End Sub

    Private Sub SprProfitReconciliationIncomeNotConsider_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprProfitReconciliationIncomeNotConsider.CellClick

    End Sub
End Class
