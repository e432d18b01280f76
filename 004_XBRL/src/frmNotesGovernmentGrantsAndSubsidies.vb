' Edits one notes sheet in a Spread grid and loads, saves and deletes it through shared helpers
' and the NotesGovernmentGrantAndSubsidies table. Column 0 holds element labels, column 1 holds
' current-year values and column 2 holds previous-year values. On load, each label's raw text is
' kept in the cell Tag and the visible text is rewritten, so every later handler reads the element
' name back from that Tag. The blnDataChange flag is set by edits, footnotes and key resets, and
' cleared by a successful save. A form-status record is written on load unless one already exists,
' and is removed on close.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing

Public Class frmNotesGovernmentGrantsAndSubsidies
    ''' <summary>
    ''' True while there are unsaved edits; FormClosing reads it to decide whether to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell the footnote box was opened for; btnOk and btnClear write to this
    ''' cell.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer

    Public Sub New()
        InitializeComponent()
        ' Setting MdiParent in the constructor makes the form open as a child of the main window.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The helper's outcome is not returned; it is read afterwards from the shared blnSaved
        ' flag.
        DRALETIX.SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesGovernmentGrantAndSubsidies")
        ' The flag is cleared only when the save succeeded. After a failure, closing will prompt
        ' again.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNotesGovernmentGrantsAndSubsidies_ btnNotesSave_Click")
        Resume L0
    End Sub
    Private Sub LoadGovernmentGrantAndSubsidies()
        On Error GoTo L1
        ' After loading, the shared blnLoadFromSave flag decides whether the fill-from label is
        ' shown.
        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesGovernmentGrantAndSubsidies")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNotesGovernmentGrantsAndSubsidies _ LoadGovernmentGrantAndSubsidies")
        Resume L0
    End Sub
    Private Sub frmNotesGovernmentGrantsAndSubsidies_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'save the data ...
        If blnDataChange AndAlso btnSave.Enabled Then
            ' The prompt is skipped when Save is disabled because the form is open elsewhere.
            ' Closing goes ahead whether or not the save succeeds.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If

        'delete the Form from database
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmNotesGovernmentGrantsAndSubsidies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        ' The title and status labels are stretched to the main form's width.
        lblSubsidies.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        ' The form and the grid's gray area both take the shared RGB colour.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        'Add indent in labels
        Dim intLoop As Integer
        Dim intIndentLoop As Integer
        Dim strLabelName As String
        Dim strIndent As String
        Dim intSearchedRowIndex As Integer = -1

        strIndent = ""

        ' For a label "   Grant income", the indent becomes three spaces, the Tag keeps "   Grant
        ' income", and all lookups use "Grant income".
        For intLoop = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strIndent = ""
            strLabelName = sprNotes_Sheet1.Cells(intLoop, 0).Text
            ' Only leading spaces are counted; the loop stops at the first non-space character. An
            ' all-space label gives an empty trimmed name.
            For intIndentLoop = 0 To strLabelName.Length - 1
                If strLabelName.Substring(intIndentLoop, 1) <> " " Then
                    Exit For
                Else
                    strIndent = strIndent & " "
                End If
            Next
            ' The Tag must be stored before the visible text is overwritten below, because the
            ' rule lookup, footnotes and validation all read the element name from it.
            sprNotes_Sheet1.Cells(intLoop, 0).Tag = strLabelName

            ' The row matching the searched element is highlighted and remembered, so the cursor
            ' can move there once the data is loaded.
            If strSearchedElement = strLabelName.Trim Then
                sprNotes_Sheet1.Cells(intLoop, 0).BackColor = Color.Yellow
                intSearchedRowIndex = intLoop
            End If
            sprNotes_Sheet1.Cells(intLoop, 0).Text = GetLabel(strLabelName.Trim, strIndent, False)
            ' Elements listed in the mandatory table get a " -  (Mandatory)" suffix and blue text.
            If dtMandatory.Select("ElementName ='" & strLabelName.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(intLoop, 0).Text = sprNotes_Sheet1.Cells(intLoop, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intLoop, 0).ForeColor = Color.Blue
            End If
        Next


        ' Report natures other than Standalone or Consolidated leave the title unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Consolidated )"
        End If

        LoadGovernmentGrantAndSubsidies()

        If intSearchedRowIndex <> -1 Then
            ' The cursor lands on the current-year value of the searched row.
            sprNotes_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        End If

        ' If a status record already exists, Save and Delete are disabled and the status label
        ' names UserCompName. Otherwise this form registers itself.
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
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNotesGovernmentGrantsAndSubsidies_Load")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(sender As Object, e As EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Label cells in column 0 cannot take footnotes.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprNotes_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 shows the current year and column 2 the previous year; any other column
            ' leaves the year label as it was.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The box is pre-filled with the cell's existing note, so editing changes that note
            ' rather than appending to it.
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The note goes to the cell that was active when the footnote box was opened. The footnote
        ' box is not modal, so that cell is remembered when the box opens.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Clearing stores an empty note and still counts as a change.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel hides the box without touching the note or the change flag.
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells are treated as disclosures; their value is loaded as RTF into the
        ' disclosure form.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            ' The caption uses the current year for column 1 and the previous year for column 2;
            ' other columns do nothing.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & DRALETIX.strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value

            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & DRALETIX.strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value

            End If
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the " & lblSubsidies.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The shared connection is reopened from the registered connection string if it is
            ' closed or broken.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Only rows for the current company, the current strFY and the current report type are
            ' deleted.
            StrSql = "Delete From [NotesGovernmentGrantAndSubsidies] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim SqlCmd As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
            SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            SqlCmd.Parameters.AddWithValue("@FY", strFY)
            SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            SqlCmd.ExecuteNonQuery()

            ' Clearing starts at column 1, so the labels and their Tags survive the delete.
            ' blnDataChange is left as it was.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If


L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNotesGovernmentGrantsAndSubsidies - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        If e.Column <> 0 Then
            ' A double-click on a value cell hands that cell to LoadExcelData; label cells are
            ' ignored.
            Call XBRLCostAudit.LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprNotes_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprNotes.EditChange
        ' This fires on each edit keystroke. For PeachPuff cells, the text is mirrored into the
        ' note text box.
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column

            Case 1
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

    Private Sub sprNotes_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprNotes.EnterCell
        ' A row of -1 means no row, so nothing is looked up.
        If e.Row <> -1 Then
            Dim strElementName As String = ""
            strElementName = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim

            If strElementName <> "" Then

                ' The rule and definition are looked up by the trimmed Tag. An empty Tag leaves
                ' the previous rule and definition shown.
                txtRule.Text = LoadRule(strElementName, False, "GovernmentGrants")
                txtDefination.Text = LoadLabelDefination(strElementName, False)
            End If

            txtNotetext.Text = ""
            ' The active column is used here rather than the event's column.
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

    Private Sub sprNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRow As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprNotes_Sheet1.ActiveColumnIndex
        ' Delete or Escape resets only the active cell, and only when it is selected and not
        ' locked.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprNotes_Sheet1.IsSelected(intRow, intCol) And Not sprNotes_Sheet1.Cells(intRow, intCol).Locked Then
                sprNotes_Sheet1.Cells(intRow, intCol).ResetText()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Any answer except Cancel goes ahead. Text from the note box is written back only into a
        ' PeachPuff cell.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub
    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        ' When blnValidateData is set, column 4 of the validation grid's active row gives a row
        ' index, and that row's label is recoloured before the validation form closes.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()

        ' Validation runs again on this sheet, and the validation form is reopened with the new
        ' results.
        ValidateOtherSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
