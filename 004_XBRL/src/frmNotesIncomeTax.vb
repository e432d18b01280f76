' Shows one notes sheet in a spread grid whose column 0 lists elements and whose data columns hold
' values, lets the user edit, footnote, view disclosures for, validate, print, save and delete
' them, and guards against unsaved edits on close. On load each row's raw column 0 text is stored
' in its Tag before the text is swapped for a display label, and the cell-entry, edit and footnote
' handlers read the element name back from that Tag. The flag blnDataChange is set by every
' editing path, cleared only by a successful save, and read when the form closes. Load also
' registers the form's open status, and closing removes it.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class frmNotesIncomeTax

    ''' <summary>
    ''' Set to True by typing, footnote changes, key clears and note-text writes; only btnSave_Click
    ''' resets it after a confirmed save.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell that was active when the footnote box opened, so later clicks
    ''' elsewhere in the grid do not change where OK or Clear act.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Any error jumps to L1, which logs it and resumes at L0 to leave quietly; blnDataChange
        ' then stays True, so the close prompt still appears.
        On Error GoTo L1

        DRALETIX.SaveVerticleSpreadDetails(sprProvisionsAndContingencies_Sheet1, "NotesProvisionsAndContingencies")
        ' Success is reported through DRALETIX.blnSaved, not by an error. Errors are logged and
        ' hidden from the user.
        If DRALETIX.blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNoteProvisionsAndContingencies _ btnSave_Click")
        Resume L0
    End Sub
    Private Sub LoadProvisionsAndContingencies()
        On Error GoTo L1
        DRALETIX.LoadVerticleSpreadDetails(sprProvisionsAndContingencies_Sheet1, "NotesProvisionsAndContingencies")
        ' The label is shown only when DRALETIX reports that the loaded data came from a save.
        If DRALETIX.blnLoadFromSave = True Then lblFillFrom.Visible = True Else lblFillFrom.Visible = False
L0:
        Exit Sub
L1: LogError(Err.Description, "frmNoteProvisionsAndContingencies _ LoadProvisionsAndContingencies") : Resume L0

    End Sub


    Private Sub frmNoteProvisionsAndContingencies_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'CHECK FOR DATA MODIFICATION IN FORM BEFORE CLOSING

        If blnDataChange = True AndAlso btnSave.Enabled Then

            ' On Yes the save runs inline; whatever its outcome, the form goes on closing, and on
            ' No the edits are dropped.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)

            End If


        End If


        ' Runs on every close, including for an instance opened read-only.
        DRALETIX.deleteFormStatus(Me.Name)


    End Sub
    Private Sub frmNotesIncomeTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        Me.lblProvision.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width
        Me.lblstatus.Location = New Point(0, Me.lblstatus.Location.Y)
        ' CByte raises an overflow if any colour component is outside 0 to 255, which sends
        ' control to L1 and skips the rest of the load.
        Me.BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        Me.sprProvisionsAndContingencies_Sheet1.GrayAreaBackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))

        Dim strSpace As String = ""
        Dim intSearchIndex As Integer = -1
        ' Builds the label for each filled row: the leading spaces are counted into strSpace, so "
        ' Revenue" gives two spaces, a Tag of "  Revenue" and a GetLabel call on "Revenue" with
        ' that two-space indent.
        For intRow As Integer = 0 To sprProvisionsAndContingencies_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            Dim str As String = sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).Text
            For intChar As Integer = 0 To str.Length - 1
                If str.Substring(intChar, 1) = " " Then strSpace = strSpace + " " Else Exit For
            Next
            ' The untouched text is kept in Tag because the Text is overwritten below; other
            ' handlers recover the element name by trimming this Tag.
            sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).Tag = str
            ' A row matching the searched element is highlighted yellow and remembered so the
            ' cursor can be placed on it after loading.
            If strSearchedElement = str.Trim Then
                sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intSearchIndex = intRow
            End If
            sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).Text = GetLabel(str.Trim, strSpace, False)

            ' Elements listed in dtMandatory get a suffix and blue text.
            If dtMandatory.Select("ElementName ='" & str.Trim & "'").Length > 0 Then
                sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).Text = sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprProvisionsAndContingencies_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If

        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            Me.lblProvision.Text = lblProvision.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            Me.lblProvision.Text = lblProvision.Text & " ( Consolidated )"
        End If

        ' Saved values are loaded only after the labels are built, and the searched row's first
        ' data column becomes active afterwards.
        LoadProvisionsAndContingencies()
        If intSearchIndex <> -1 Then
            sprProvisionsAndContingencies_Sheet1.SetActiveCell(intSearchIndex, 1)
        End If

        ' If the form is already marked open, this instance becomes read-only by disabling Save
        ' and Delete; that also suppresses the save prompt on closing.
        If GetFormStatus(Me.Name) = True Then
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
L1:     LogError(Err.Description, "frmNotesIncomeTax_Load") : Resume L0
    End Sub
    Private Sub sprProvisionsAndContingencies_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProvisionsAndContingencies.CellDoubleClick
        ' Column 0 holds labels, so double-clicks there do nothing.
        If e.Column <> 0 Then
            LoadExcelData(Me.sprProvisionsAndContingencies_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub sprProvisionsAndContingencies_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProvisionsAndContingencies.EditChange
        blnDataChange = True
        Dim strElementName As String = ""
        ' Tag holds the raw row text set at load; trimming it yields the element name used to look
        ' up the rule and definition.
        strElementName = sprProvisionsAndContingencies_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, False, "")
            txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If
        txtNotetext.Text = ""

        ' PeachPuff marks note-text cells, whose content is mirrored into txtNotetext for editing
        ' and written back by btnRefresh_Click.
        If sprProvisionsAndContingencies_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprProvisionsAndContingencies_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprProvisionsAndContingencies_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProvisionsAndContingencies.EnterCell
        ' A row of -1 means no real row was entered.
        If e.Row = -1 Then Exit Sub
        Dim strElementName As String = ""
        strElementName = sprProvisionsAndContingencies_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, False, "IncomeTaxes")
            txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If
        txtNotetext.Text = ""

        If sprProvisionsAndContingencies_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprProvisionsAndContingencies_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(Me.sprProvisionsAndContingencies, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to data columns; column 1 is labelled with the current year and
        ' column 2 with the previous year, while any other column leaves the year label as it was.
        If Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex <> 0 Then
            intFootNoteRow = Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex
            intFootNoteColumn = Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = Me.sprProvisionsAndContingencies_Sheet1.Cells(Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex, 0).Tag.trim
            If Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = DRALETIX.strFY
            ElseIf Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = DRALETIX.strPreviousYear
            End If
            ' Prefills the box with the cell's existing note so it can be edited rather than
            ' retyped.
            Me.txtFootNote.Text = Me.sprProvisionsAndContingencies_Sheet1.Cells(Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex, Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell that was active when the footnote box was opened.
        Me.sprProvisionsAndContingencies_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing empties the stored note but still counts as a change that needs saving.
        Me.sprProvisionsAndContingencies_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel only hides the box, leaving the note and blnDataChange untouched.
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells hold a disclosure; their Value is shown as RTF, titled with the
        ' current year for column 1 and the previous year for any other column.
        If Me.sprProvisionsAndContingencies_Sheet1.Cells(Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex, Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & If(Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex = 1, strFY, strPreviousYear)
            frmDisclosure.rtxtDisclosure.Rtf = CStr(Me.sprProvisionsAndContingencies_Sheet1.Cells(Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex, Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex).Value)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened if it is closed or broken before the delete runs.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Removes every saved row for this company, year and report type; the year goes in as
            ' a parameter, and the spread is cleared only after the delete succeeds.
            StrSql = "Delete From [NotesProvisionsAndContingencies] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString

            Dim cmd As SqlClient.SqlCommand
            cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", strFY)
            cmd.ExecuteNonQuery()
            ClearSpread(Me.sprProvisionsAndContingencies_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False

        End If

L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteProvisionsAndContingencies - btnDelete_Click") : Resume L0
    End Sub

    Private Sub sprProvisionsAndContingencies_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprProvisionsAndContingencies.KeyDown
        Dim intRow As Integer = Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex
        Dim intColumn As Integer = Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex

        ' Delete or Escape empties the active cell only when it is selected and not locked.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If Me.sprProvisionsAndContingencies_Sheet1.IsSelected(intRow, intColumn) And Me.sprProvisionsAndContingencies_Sheet1.Cells(intRow, intColumn).Locked = False Then
                Me.sprProvisionsAndContingencies_Sheet1.Cells(intRow, intColumn).ResetText()
                blnDataChange = True
            End If

        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Cancel leaves the grid untouched; on OK the text is written only if the active cell is a
        ' PeachPuff note-text cell.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If Me.sprProvisionsAndContingencies_Sheet1.Cells(Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex, Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            Me.sprProvisionsAndContingencies_Sheet1.Cells(Me.sprProvisionsAndContingencies_Sheet1.ActiveRowIndex, Me.sprProvisionsAndContingencies_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' After an earlier validation run, the row number stored in column 4 of the validation
        ' sheet's active row gets its column 0 tinted before validation runs again and the results
        ' window is reopened.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        frmValidation.Close()
        ValidateOtherSheet(Me.sprProvisionsAndContingencies_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprProvisionsAndContingencies_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProvisionsAndContingencies.CellClick

    End Sub
End Class
