' Event handlers for a notes form with two spread grids: a vertical notes sheet whose column 0
' carries element tags in each cell's Tag, and a disclosure sheet that grows row by row. Cell
' background colour picks the behaviour: PeachPuff cells are edited as long text through
' txtNotetext, and LightCyan cells are opened read-only in frmDisclosure. Footnotes use a two-step
' flow: a menu item records the active cell in intFootNoteRow and intFootNoteColumn, then OK or
' Clear writes to that stored cell. Edits set the shared blnDataChange flag, and the DRALETIX
' module supplies the company, report type, financial years and connection.
Imports System.Data.SqlClient
Partial Public Class frmNotesDiscontinuingOperations
    Inherits System.Windows.Forms.Form

    Private Sub LoadDiscontinuingOperations()
        On Error GoTo Err1
        ' Fills the notes sheet from the NotesDiscontinuingOperations table. blnLoadFromSave is
        ' read straight after this call, so the label only shows when the load came from saved
        ' data.
        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesDiscontinuingOperations")
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
            Exit Sub
        Else
            lblFillFrom.Visible = False
        End If

Exit1:
        Exit Sub
Err1:
        LogError(Err.Description, "frmDiscontinuingOperations_LoadDiscontinuingOperations")
        Resume Exit1
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Column 0 holds the element labels and tags, so double-clicks there are ignored. Only the
        ' value columns are handed on to LoadExcelData.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        ' The box is cleared first so that editing a cell that is not PeachPuff leaves no stale
        ' text from an earlier cell.
        txtNotetext.Text = ""
        If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        Dim strElement As String = ""
        ' A row index of -1 means no data row was entered. Exiting here keeps the Cells lookup
        ' below from running with that index.
        If e.Row = -1 Then
            Exit Sub
        End If
        strElement = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim


        ' An empty tag marks a row with no element. The rule and definition boxes then keep their
        ' previous text, but the note text is still refreshed below.
        If strElement <> "" Then

            txtRule.Text = LoadRule(strElement, False, "DiscontinuingOperations")

            txtDefination.Text = LoadLabelDefination(strElement, False)
        End If
        txtNotetext.Text = ""
        If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' The footnote target must be a value column. Column 1 maps to the current year and column
        ' 2 to the previous year. Other columns leave lblFootNoteFY unchanged.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            ' The row and column are stored now because the user may move the active cell before
            ' pressing OK or Clear, which both write to these stored indices.
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprNotes_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim()
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = DRALETIX.strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = DRALETIX.strPreviousYear
            End If
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note is stored on the cell that was active when the footnote box was opened.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing sets the stored cell's note to an empty string rather than removing the cell's
        ' content.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click


        ' Only LightCyan cells hold disclosure text. The title uses the current year for column 1
        ' and the previous year for any other column.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then

            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " + Me.Text & " For F.Y. " + If(sprNotes_Sheet1.ActiveColumnIndex = 1, DRALETIX.strFY, DRALETIX.strPreviousYear)
            frmDisclosure.rtxtDisclosure.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err1

        If MsgBox("Do you want to delete All Data saved in the " & lblNotes.Text & "?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The shared connection is rebuilt from the registry connection string when it is Closed
        ' or Broken, then opened. Otherwise the existing open connection is reused.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        DRALETIX.StrSql = "Delete From [NotesDiscontinuingOperations] Where CompanyID = @CompanyID And ReportType = @ReportType And FY = @FY"
        Dim Comm As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Comm.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Comm.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' If() returns an empty string when strFY is Nothing, so the parameter always has a value.
        Comm.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Comm.ExecuteNonQuery()

        ' Clears from column 1 across all non-empty rows and leaves column 0 untouched, so the
        ' element labels and tags stay in place.
        sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.NonEmptyRowCount - 1, sprNotes_Sheet1.ColumnCount - 1, True)

        ' Both deletes use the same company, report type and year filter. An error jumps to Err1,
        ' so work already done before the failing step stays done. For example, if this second
        ' delete fails, the notes rows are already gone and the grid is cleared, but the
        ' disclosure grid is not.
        DRALETIX.StrSql = "Delete From [NotesDODiscloserFY12] Where CompanyID = @CompanyID And ReportType = @ReportType And FY = @FY"
        Dim Comm1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Comm1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Comm1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Comm1.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Comm1.ExecuteNonQuery()

        ClearSpread(sprDODiscloser_Sheet1)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
Exit1:
        Exit Sub
Err1:
        LogError(Err.Description, Me.Name + " - " + System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Resume Exit1
    End Sub

    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim lngRow As Integer = sprNotes_Sheet1.ActiveRowIndex()
        Dim lngCol As Integer = sprNotes_Sheet1.ActiveColumnIndex()
        ' Delete or Escape only resets a cell that is both selected and unlocked. Locked cells
        ' keep their text and leave blnDataChange unchanged.
        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape) AndAlso (sprNotes_Sheet1.IsSelected(lngRow, lngCol) = True And sprNotes_Sheet1.Cells(lngRow, lngCol).Locked <> True) Then
            sprNotes_Sheet1.Cells(lngRow, lngCol).ResetText()
            blnDataChange = True
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Writes txtNotetext back into the active cell only when that cell is PeachPuff. This
        ' pairs with EnterCell and EditChange, which fill the box from such cells.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnSaveDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDiscloser.Click
        ' Saves the disclosure grid to the NotesDODiscloserFY12 table, passing DiscloserFY and -1
        ' through to the shared save routine.
        SaveHoriZontalSpreadDetailsWithHeader(sprDODiscloser_Sheet1, DiscloserFY, "NotesDODiscloserFY12", -1)
        ' DRALETIX.blnSaved is set by the save routine. It is read straight after the call to report
        ' the outcome.
        If DRALETIX.blnSaved = True Then

            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub ClearSpread(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intRow As Integer
        Dim intcol As Integer

        ' Blanks the text of every cell in the non-empty rows without removing any rows. For
        ' example, 3 non-empty rows and 4 columns gives 12 cells cleared. With no non-empty rows
        ' the loop does nothing.
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intcol = 0 To Spread.ColumnCount - 1
                Spread.Cells(intRow, intcol).Text = ""
            Next
        Next


    End Sub

    Private Sub sprDODiscloser_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDODiscloser.Advance
        ' A forward advance adds one row, so the disclosure grid grows as the user keeps moving on
        ' while entering data.
        If e.AdvanceNext = True Then
            sprDODiscloser_Sheet1.RowCount = sprDODiscloser_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnCloseDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDiscloser.Click
        grpDiscloser.Visible = False
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Removes only the active grid row. The table is unchanged until the grid is saved or
        ' deleted through the buttons.
        sprDODiscloser_Sheet1.Rows.Remove(sprDODiscloser_Sheet1.ActiveRowIndex, 1)
    End Sub

    Private Sub PrintSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSheetToolStripMenuItem.Click
        PrintSpreadSheet(sprDODiscloser, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprDODiscloser_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDODiscloser.CellDoubleClick
        XBRLCostAudit.LoadExcelData(sprDODiscloser_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDiscloser.Click
        ' Deletes NotesDODiscloserFY12 data through the shared DeleteTableDetails routine, passing
        ' DiscloserFY and 0.
        DeleteTableDetails(sprDODiscloser_Sheet1, DiscloserFY, "NotesDODiscloserFY12", 0)
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' Column 4 of the active row in the validation grid holds a row number. That row's column
        ' 0 on ActiveSheet is tinted; for example, a value of 7 colours row 7, column 0. This must
        ' run before frmValidation is closed and refilled.
        If DRALETIX.blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' The notes sheet goes through ValidateOtherSheet, while the disclosure sheet below uses
        ' ValidateSheet and does not close the validation form first.
        ValidateOtherSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDiscloser.Click
        ValidateSheet(sprDODiscloser_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub sprNotes_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick

    End Sub
End Class
