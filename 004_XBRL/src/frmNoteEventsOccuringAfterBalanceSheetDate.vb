' Edits the notes sheet for events occurring after the balance sheet date in a spreadsheet grid.
' Its values are loaded and saved through DRALETIX under the key
' "NotesEventsOccuringAfterBalanceSheetDate" and deleted directly from the table of that name. On
' load, each element name in column 0 is kept in the cell's Tag and the cell text is replaced by a
' display label; the footnote, rule and definition handlers later read that Tag. The blnDataChange
' flag is raised by edits, footnote changes and text assignment, is cleared only by a successful
' save, and is checked on closing. A second open instance finds the form status already set and
' runs with Save and Delete disabled.
Imports System.Data.SqlClient

Public Class frmNoteEventsOccuringAfterBalanceSheetDate
    Dim blnDataChange As Boolean        'To specify the Change of Data in the form
    ''' <summary>
    ''' Row and column of the cell the footnote box was opened for, kept so Ok and Clear write to
    ''' that cell even if the active cell moves while the box is shown.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteCol As Integer

    Public Sub New()
        InitializeComponent()
        ' The form is placed inside frmMainForm as an MDI child, so it must be created after the
        ' main form exists.
        Me.MdiParent = frmMainForm
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: btnSave_Click
    '   Module Description:
    '   To save the spread details and data in database.
    '-----------------------------------------------------------------------------------------
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any error is logged and execution resumes at the next statement, so the blnSaved check
        ' below still runs after a failure.
        On Error GoTo Err_Handler
        ' Success is not returned by this call; it is read afterwards from DRALETIX.blnSaved.
        DRALETIX.SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesEventsOccuringAfterBalanceSheetDate")
        ' Clearing the flag only on success lets the closing handler tell a failed save from a
        ' good one.
        If DRALETIX.blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmNoteEventsOccuringAfterBalanceSheetDate_ btnSave_Click")
        ' Resume Next continues after the failing statement, so one failing step does not stop the
        ' rest of the routine.
        Resume Next
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: LoadEventsOccuringAfterBalanceSheetDate
    '   Module Description:
    '   To load data in the sheet
    '-----------------------------------------------------------------------------------------
    Private Sub LoadEventsOccuringAfterBalanceSheetDate()
        On Error GoTo Err_Handler
        ' Uses the same key as the save, so the values come back into the cells they were saved
        ' from.
        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesEventsOccuringAfterBalanceSheetDate")
        ' The label is shown only when DRALETIX reports that the sheet was filled from saved data.
        If DRALETIX.blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmNoteEventsOccuringAfterBalanceSheetDate _ LoadEventsOccuringAfterBalanceSheetDate")
        Resume Next
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: frmNoteEventsOccuringAfterBalanceSheetDate_FormClosing()
    '   Module Description:
    '   Saving the data before Closing the form.
    '-----------------------------------------------------------------------------------------
    Private Sub frmNoteEventsOccuringAfterBalanceSheetDate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This flag is set by cell edits, by footnote Ok/Clear and by Assign Changes. The user is
        ' asked about saving only when it is set. A save that fails keeps the form open.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
                ' The flag is still set only if the save failed, and cancelling the close keeps
                ' the user's edits on screen.
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' This runs on every close that is not cancelled, releasing the open-form status set
        ' during load.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: frmNoteEventsOccuringAfterBalanceSheetDate_Load()
    '   Module Description:
    '   To populate labels in the sheet.
    '-----------------------------------------------------------------------------------------
    Private Sub frmNoteEventsOccuringAfterBalanceSheetDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        ' The sizes and colours below copy the main form's width and the shared intRed, intGreen
        ' and intBlue values, so this form matches the rest of the program.
        frmMainForm.pnlMain.Visible = True
        lblBalanceSheetDate.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(intRed, Byte), Integer), CType(CType(intGreen, Byte), Integer), CType(CType(intBlue, Byte), Integer))
        sprNotes_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(intRed, Byte), Integer), CType(CType(intGreen, Byte), Integer), CType(CType(intBlue, Byte), Integer))

        ' strSpace is reset for each row, so one row's indent never carries over to the next.
        Dim strSpace As String = ""
        Dim intSearchedRow As Integer = -1
        ' Column 0 of every filled row holds an element name. Its leading spaces mark how deeply
        ' it is indented, and that indent is passed to GetLabel. For example, row 1 starts with 8
        ' spaces, so strSpace becomes 8 spaces.
        For i As Integer = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            Dim k As Integer
            strSpace = ""
            Dim strLabel As String = sprNotes_Sheet1.Cells(i, 0).Text
            ' Counting stops at the first non-space character, so an empty label gives an empty
            ' indent.
            For k = 0 To strLabel.Length - 1
                If strLabel.Substring(k, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next

            ' The untrimmed element name must be stored in Tag before the text is replaced,
            ' because later handlers read the name from Tag and not from the displayed label.
            sprNotes_Sheet1.Cells(i, 0).Tag = strLabel
            ' The searched element is matched on the trimmed name; its row is remembered so it can
            ' become the active cell once the data has loaded.
            If strSearchedElement = strLabel.Trim Then
                sprNotes_Sheet1.cells(i, 0).BackColor = Color.Yellow
                intSearchedRow = i
            End If
            ' The displayed text is the label from GetLabel, indented by the spaces counted above.
            sprNotes_Sheet1.Cells(i, 0).Text = DRALETIX.GetLabel(strLabel.Trim, strSpace, False)
            ' dtMandatory is filtered by element name; any match marks the row as mandatory with a
            ' suffix and blue text.
            If DRALETIX.dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(i, 0).Text = sprNotes_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next
        ' The heading label gets a suffix only for the Standalone and Consolidated report kinds;
        ' any other value leaves it unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblBalanceSheetDate.Text = lblBalanceSheetDate.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblBalanceSheetDate.Text = lblBalanceSheetDate.Text & " ( Consolidated )"
        End If
        ' Data is loaded after the labels are set, and the searched row is activated only after
        ' that, in column 1 (the current year column).
        LoadEventsOccuringAfterBalanceSheetDate()
        If intSearchedRow <> -1 Then
            sprNotes_Sheet1.SetActiveCell(intSearchedRow, 1)
        End If

        ' If another instance already holds the form status, this one is read only: Save and
        ' Delete are disabled, and the closing prompt is skipped because it needs Save enabled.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = System.Drawing.Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmNoteEventsOccuringAfterBalanceSheetDate_Load")
        Resume Next
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: btnPreviewPrint_Click
    '   Module Description:
    '   When Print button is clicked then print event is executed.
    '-----------------------------------------------------------------------------------------
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The printed title joins the form caption with the current financial year from strFY.
        DRALETIX.PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    '---------------------------------------------------------------------------------------------------------
    '                                  FootNotes
    '----------------------------------------------------------------------------------------------------------
    '   Module Name:InsertFootNoteForElementToolStripMenuItem_Click()
    '   Module Description:
    '   To insert Foot Note for a cell.
    '-----------------------------------------------------------------------------------------
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds the labels, so footnotes are offered only for the value columns.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' The target cell is stored in the fields so btnOk_Click and btnClear_Click know which
            ' cell to change.
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteCol = sprNotes_Sheet1.ActiveColumnIndex
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 is the current year (strFY) and column 2 the previous year; for any other
            ' column the year label keeps its previous text.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The box opens with the cell's existing Note, so Ok with no edits leaves the footnote
            ' unchanged.
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:btnOk_Click()
    '   Module Description:
    '   To save the Foot Note of the cell.
    '-----------------------------------------------------------------------------------------
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote is stored as the Note of the cell the footnote box was opened for.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        ' Setting the flag makes the closing handler offer a save for the footnote change.
        blnDataChange = True
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:btnClear_Click()
    '   Module Description:
    '   To clear the Foot Note of the cell.
    '-----------------------------------------------------------------------------------------
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing sets an empty Note on the remembered cell and counts as a change, just as Ok
        ' does.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:btnCancel_Click()
    '   Module Description:
    '   To cancel the Foot Note of the cell.
    '-----------------------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel only hides the box; the Note and the change flag are left untouched.
        grpFootNote.Visible = False
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:ViewDisclosureToolStripMenuItem_Click()
    '   Module Description:
    '   To View the Disclosrue prepared in the cell.
    '-----------------------------------------------------------------------------------------
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells are treated as holding a disclosure; for any other cell the menu
        ' item does nothing.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = System.Drawing.Color.LightCyan Then
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                ' The cell value is assigned as RTF, so the cell must hold RTF text for the
                ' disclosure to show.
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: btnDelete_Click
    '   Module Description:
    '   Delete the saved Data.
    '-----------------------------------------------------------------------------------------
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        If MsgBox("Do you want to delete All Data saved in the " & lblBalanceSheetDate.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened from strRegConnectionString when closed or broken;
            ' if it is open it is reused.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Only rows for the current company, financial year and report type are deleted,
            ' passed as parameters and not joined into the SQL text.
            StrSql = "Delete From [NotesEventsOccuringAfterBalanceSheetDate] Where " & _
                    "CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmxDraleTix_1 As SqlCommand
            cmxDraleTix_1 = New SqlCommand(StrSql, cnDraleTix)
            cmxDraleTix_1.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' A Nothing strFY is sent as an empty string, so the parameter always has a value.
            cmxDraleTix_1.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmxDraleTix_1.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmxDraleTix_1.ExecuteNonQuery()

            ' Clears every row from column 1 to the last column, keeping the labels in column 0;
            ' with 3 columns this is columns 1 and 2.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount - 1, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
        Exit Sub
' This handler does not resume: it logs the error, reports that nothing was deleted and leaves the
' sub, so the grid is not cleared.
Err_Handler:
        Errors.LogError(Err.Description, "frmNoteEventsOccuringAfterBalanceSheetDate - btnDelete_Click")
        MsgBox("Data Not Deleted")
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: sprNotes_CellDoubleClick
    '   Module Description:
    '   To fill the data from excel.
    '-----------------------------------------------------------------------------------------
    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' A double click on a value cell passes its row and column to XBRLCostAudit.LoadExcelData;
        ' label cells in column 0 are ignored.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:sprNotes_EditChange()
    '   Module Description:
    '   To show the text of the cell in the text box
    '-----------------------------------------------------------------------------------------
    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        ' Any keystroke while editing marks the form as changed, whether or not the value ends up
        ' different.
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                ' Only PeachPuff cells are copied into txtNotetext for editing; for other cells
                ' the box stays empty.
                If sprNotes_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: sprNotes_EnterCell()
    '   Module Description:
    '   To show rule and element reference.
    '-----------------------------------------------------------------------------------------
    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' Row -1 is skipped so the Tag lookup below always reads a real row.
        If e.Row <> -1 Then
            Dim strElement As String = ""
            strElement = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElement <> "" Then
                ' The rule and definition are looked up by the element name kept in Tag, not by
                ' the displayed label.
                txtRule.Text = DRALETIX.LoadRule(strElement, False, "EventsOccurringAfterBalanceSheetDate")
                txtDefination.Text = DRALETIX.LoadLabelDefination(strElement, False)
            End If
            txtNotetext.Text = ""
            ' The note text comes from the active cell, and only PeachPuff cells in columns 1 and
            ' 2 fill the box.
            Select Case sprNotes_Sheet1.ActiveColumnIndex
                Case 1
                    If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Text
                    End If
                Case 2
                    If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Text
                    End If
            End Select
        End If
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:sprNotes_KeyDown
    '   Module Description:
    '   To Delete a cell with KeyDown Event.
    '-----------------------------------------------------------------------------------------
    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRowIndex As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim intColumnIndex As Integer = sprNotes_Sheet1.ActiveColumnIndex
        ' Delete and Escape clear the active cell's text, but only if it is selected and not
        ' locked, so label and protected cells keep their values.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If (sprNotes_Sheet1.IsSelected(intRowIndex, intColumnIndex)) And (Not sprNotes_Sheet1.Cells(intRowIndex, intColumnIndex).Locked) Then
                sprNotes_Sheet1.Cells(intRowIndex, intColumnIndex).ResetText()
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name: btnRefresh_Click
    '   Module Description:
    '   Assign the text of the Text Box to the cell.
    '-----------------------------------------------------------------------------------------
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Any answer other than Cancel goes ahead.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> vbCancel Then
            ' The text is written only into a PeachPuff cell; for any other active cell the button
            ' changes nothing and leaves the flag as it is.
            If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------------
    '   Module Name:btnValidateData_Click()
    '   Module Description:
    '   To validate the data.
    '-----------------------------------------------------------------------------------------
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' Before the validation form is closed, the row listed in column 4 of its active row is
        ' marked on DRALETIX.ActiveSheet in the colour RGB(192, 192, 255), since that row number
        ' can only be read while the form still exists.
        If DRALETIX.blnValidateData = True Then
            DRALETIX.ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        End If
        ' The old validation list is closed, the sheet is validated again, and the form is shown
        ' on top with the new results.
        frmValidation.Close()
        DRALETIX.ValidateOtherSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    Private Sub sprNotes_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick
    End Sub
End Class
