Imports System.Windows.Forms
Imports System.Data
Partial Public Class frmNotesDiscontinuingOperations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Attaches the form to the main window as an MDI child, so it opens inside frmMainForm.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any runtime error in the save jumps to ErrHand, which only logs it, shows no message and
        ' leaves blnDataChange as it was.
        On Error GoTo ErrHand
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesDiscontinuingOperations")
        ' blnSaved is read after SaveVerticleSpreadDetails. Clearing blnDataChange only on success
        ' is what lets FormClosing tell whether its save attempt worked.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitHandler:
        Exit Sub
ErrHand:
        LogError(Err.Description, "frmDiscontinuingOperations _ btnSave")
        Resume ExitHandler
    End Sub

    Private Sub frmNotesDiscontinuingOperations_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are edits and Save is enabled. When Load found the
        ' form open on another computer, Save is disabled, so closing never offers to save.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
                ' The close is cancelled if the save fails, so the edits stay on screen.
                btnSave_Click(sender, e)
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Reached on every close that is not cancelled, including a form that Load opened in
        ' read-only mode.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmDiscontinuingOperations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHand
        frmMainForm.pnlMain.Visible = True
        lblNotes.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDODiscloser_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Dim i As Integer
        Dim j As Integer
        Dim strElement As String
        Dim strIndentation As String = ""
        Dim intSearchedElementRowIndex As Integer = -1
        ' For each filled row, the leading spaces of column 0 become the indentation passed to
        ' GetLabel. For example, "  Revenue" gives two spaces of indentation and the element
        ' "Revenue".
        For i = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strElement = sprNotes_Sheet1.Cells(i, 0).Text
            For j = 0 To strElement.Length - 1
                ' Counting stops at the first character that is not a space.
                If Not strElement.Substring(j, 1) = " " Then Exit For
                strIndentation += " "
            Next
            ' The raw text, indentation included, is kept in Tag because Text is replaced with a
            ' label just below.
            sprNotes_Sheet1.Cells(i, 0).Tag = strElement
            ' If several rows match the searched element, all of them turn yellow, but the last
            ' one becomes the active cell.
            If strSearchedElement = strElement.Trim Then
                sprNotes_Sheet1.Cells(i, 0).BackColor = Drawing.Color.Yellow
                intSearchedElementRowIndex = i
            End If
            sprNotes_Sheet1.Cells(i, 0).Text = GetLabel(strElement.Trim, strIndentation, False)
            ' A row is marked mandatory when dtMandatory has at least one row whose ElementName
            ' equals the trimmed element.
            If dtMandatory.Select("ElementName ='" & strElement.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(i, 0).Text &= " -  (Mandatory)"
                sprNotes_Sheet1.Cells(i, 0).ForeColor = Drawing.Color.Blue
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblNotes.Text = lblNotes.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblNotes.Text = lblNotes.Text & " ( Consolidated )"
        End If
        LoadDiscontinuingOperations()

        ' The active cell is set after LoadDiscontinuingOperations, and it moves to the value
        ' column (1) of the searched row.
        If intSearchedElementRowIndex <> -1 Then
            sprNotes_Sheet1.SetActiveCell(intSearchedElementRowIndex, 1)
        End If

        ' A true result means the form is already open elsewhere. Save and Delete are disabled,
        ' and this instance does not register its own status.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Drawing.Color.Red
            lblstatus.Text = "This form is already open in " + UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
ExitHandler:
        Exit Sub
ErrHand:
        LogError(Err.Description, "frmDiscontinuingOperations_Load")
        Resume ExitHandler
    End Sub

    Private Sub sprNotes_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.ButtonClicked
        ' The year shown before the click lets a repeated click on the same column skip a reload.
        Dim strShownFY As String = DiscloserFY
        ' Column 1 selects the current year and column 2 the previous year. A click in any other
        ' column keeps the old DiscloserFY.
        Select Case e.Column
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear
        End Select

        ' A click while the grid is already shown reloads the grid and its title only when the
        ' other year is chosen.
        If Not grpDiscloser.Visible Then
            grpDiscloser.Visible = True
            grpDiscloser.BringToFront()
            grpDiscloser.Width = frmMainForm.Width - 20
            sprDODiscloser.Width = frmMainForm.Width - 40
        ElseIf DiscloserFY = strShownFY Then
            Exit Sub
        End If
        grpDiscloser.Text = "Discloser of Discontinued Operation For FY : " & DiscloserFY
        ' The sheet is cleared first so that rows from the year shown earlier do not remain under
        ' the new load.
        ClearSpread(sprDODiscloser_Sheet1)
        LoadHorizontalSpreadDetailsWithHeader(sprDODiscloser_Sheet1, DiscloserFY, "NotesDODiscloserFY12", -1)
    End Sub

End Class
