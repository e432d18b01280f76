' Lists lease note elements in a spreadsheet whose first column starts as raw element names, which
' loading replaces with display labels while keeping each raw name in the cell's Tag. Loading
' colours the form and grids, marks the searched element in yellow and mandatory elements in blue,
' and then loads saved values. It then either claims the form status or, when GetFormStatus
' reports the form open elsewhere, disables Save and Delete. Footnote edits set blnDataChange and
' a successful save clears it; the closing prompt reads that flag. A panel edits cell footnotes
' and remembers its target cell in two private fields.
Imports FarPoint.Win.Spread
Partial Public Class frmNoteLeases
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row and column of the cell the footnote menu was opened on; they are set only there and stay
    ''' 0 until it runs.
    ''' </summary>
    Private intFootNoteRow As Integer
    Private intFootNoteCol As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        DRALETIX.SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesLeases")
        If DRALETIX.blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitHere:
        Exit Sub
' Any error leaves blnDataChange as it was, so a save started from FormClosing counts as failed
' and the close is cancelled.
ErrHandler:
        LogError(Err.Description, "frmNoteLeases_ btnSave_Click")
        MsgBox("Data Not Saved")
        Resume ExitHere
    End Sub
    Private Sub LoadLeases()
        On Error GoTo ErrHandler
        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesLeases")
        ' lblFillFrom is shown only when the load step reports that values came from a saved copy.
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
ExitHere:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmNoteLease _ LoadLeases")
        Resume ExitHere
    End Sub
    Private Sub frmNoteLeases_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When the form is open elsewhere btnSave is disabled, so changes are dropped without a
        ' prompt.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            Dim intAns As Integer = MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If intAns = MsgBoxResult.Yes Then
                ' Saving runs before the form status is removed below; a save that fails keeps
                ' the form open.
                btnSave_Click(sender, e)
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Reached on every close that is not cancelled, including after answering No.
        deleteFormStatus(Me.Name)

    End Sub
    Private Sub frmNoteLeases_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblLeases.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(DRALETIX.intRed, DRALETIX.intGreen, DRALETIX.intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(DRALETIX.intRed, DRALETIX.intGreen, DRALETIX.intBlue)
        sprOfLeasesExplanatory_Sheet1.GrayAreaBackColor = Color.FromArgb(DRALETIX.intRed, DRALETIX.intGreen, DRALETIX.intBlue)

        Dim lngRowIndex As Integer
        Dim lngColIndex As Integer
        Dim strElement As String
        Dim strTempSpace As String = ""
        Dim lngSearchedrow As Integer = -1
        ' Each row counts its leading spaces so the label keeps the same indent: for "  Cash",
        ' strTempSpace is two spaces and GetLabel gets "Cash" with that indent.
        For lngRowIndex = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strTempSpace = ""
            strElement = sprNotes_Sheet1.Cells(lngRowIndex, 0).Text
            For lngColIndex = 0 To strElement.Length - 1
                If strElement.Substring(lngColIndex, 1) = " " Then
                    strTempSpace = strTempSpace & " "
                Else
                    Exit For
                End If
            Next
            ' The raw name is stored before Text is overwritten by the label; the footnote menu
            ' reads it back from the Tag.
            sprNotes_Sheet1.Cells(lngRowIndex, 0).Tag = strElement
            If DRALETIX.strSearchedElement = strElement.Trim() Then
                sprNotes_Sheet1.Cells(lngRowIndex, 0).BackColor = Color.Yellow
                lngSearchedrow = lngRowIndex
            End If
            sprNotes_Sheet1.Cells(lngRowIndex, 0).Text = DRALETIX.GetLabel(strElement.Trim(), strTempSpace, False)
            ' Quotes are doubled so a name with an apostrophe stays valid in the Select filter,
            ' for example O'Lease becomes 'O''Lease'.
            If DRALETIX.dtMandatory.Select("ElementName ='" & strElement.Trim().Replace("'", "''") & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(lngRowIndex, 0).Text = sprNotes_Sheet1.Cells(lngRowIndex, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(lngRowIndex, 0).ForeColor = Color.Blue
            End If
        Next
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblLeases.Text = lblLeases.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblLeases.Text = lblLeases.Text & " ( Consolidated )"
        End If
        LoadLeases()
        ' Column 1 is the column that the footnote menu ties to the current year.
        If lngSearchedrow <> -1 Then
            sprNotes_Sheet1.SetActiveCell(lngSearchedrow, 1)
        End If
        ' A true result puts this instance in read-only mode; otherwise it records itself so other
        ' instances see it as open.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & DRALETIX.UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
ExitHere:
        Exit Sub
' An error skips the form status step, so neither the read-only branch nor setFormStatus runs.
ErrHandler:
        LogError(Err.Description, "frmNoteLeases_Load")
        Resume ExitHere
    End Sub
    Private Sub btnPreviewPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds labels, so footnotes apply only to other columns; a column other than 1
        ' or 2 leaves lblFootNoteFY showing its previous text.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteCol = sprNotes_Sheet1.ActiveColumnIndex
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = DRALETIX.strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = DRALETIX.strPreviousYear
            End If
            ' The cell's existing note is loaded so OK edits it rather than starting blank.
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        ' Writes to the cell the menu was opened on, even if another cell is active now.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Clearing marks the data as changed even when the cell had no note.
    ''' </summary>
    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Cancel only hides the panel; the note and blnDataChange stay as they were.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

End Class
