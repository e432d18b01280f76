' Shows an earnings-per-share notes grid where each row is one element and the data columns hold
' values for the current and previous years. On load it turns the raw element names in column 0
' into indented labels, flags mandatory and searched rows, and then fills the values through
' LoadEarningPerShare. Save and Delete work on the NotesEarningPerShare table for the current
' company and year. blnDataChange, which edits, footnotes and key clears set, drives the save
' prompt on close. setFormStatus on load and deleteFormStatus on close record which form is open.
#Region "************ List of Namespaces ************"
Imports System.Data.SqlClient
#End Region
Public Class frmNotesEarningsPerShare
#Region "************ Global Declarations ************"
    ''' <summary>
    ''' Set by any edit, footnote change or cleared cell; reset only after a successful save.
    ''' FormClosing reads it to decide whether to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell that was active when the footnote box opened, so OK and Clear
    ''' still reach that cell if the selection moves in between.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer
#End Region

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrorHandler
        frmMainForm.pnlMain.Visible = True
        ' The outcome is read from the shared blnSaved flag after the call, not from a return
        ' value, so the message shown depends on what the save routine left in that flag.
        SaveVerticleSpreadDetails(Me.sprNotes_Sheet1, "NotesEarningPerShare")
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitHandler:
        Exit Sub
ErrorHandler:
        Call LogError(Err.Description, Me.Name & "_btnSave")
        Resume ExitHandler
    End Sub

    Private Sub LoadEarningPerShare()
        On Error GoTo ErrorHandler


        LoadVerticleSpreadDetails(Me.sprNotes_Sheet1, "NotesEarningPerShare")
        ' blnLoadFromSave is read after the load call to decide whether lblFillFrom is shown.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
ExitHandler:
        Exit Sub
ErrorHandler:
        Call LogError(Err.Description, "LoadEarningPerShare")
        Resume ExitHandler
    End Sub

    Private Sub frmNotesEarningsPerShare_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving is offered only when something changed and the form owns the save button; a copy
        ' opened read-only in Load has btnSave disabled, so it never prompts.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call btnSave_Click(sender, e)
            End If
        End If

        ' Runs on every close, whether or not the user saved, releasing the open-form record that
        ' Load stores with setFormStatus.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmEarningsPerShare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        Me.lblNotesEarningPerShare.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width
        frmMainForm.pnlMain.Visible = True
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        Me.sprNotes_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)

        Dim strName As String
        Dim strIndentation As String = ""
        Dim i As Integer, j As Integer
        Dim intindex As Integer = -1
        ' Each row's raw column-0 text is an element name whose leading spaces give its nesting.
        ' For example, "  BasicEPS" yields an indentation of two spaces, Tag "  BasicEPS", and a
        ' label built from "BasicEPS" with those two spaces.
        For i = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strName = sprNotes_Sheet1.Cells(i, 0).Text
            For j = 0 To strName.Length - 1
                If strName.Substring(j, 1) = " " Then
                    strIndentation = strIndentation & " "
                Else
                    Exit For
                End If
            Next
            ' The raw name is kept in Tag before the text is replaced by a label, because
            ' EnterCell and the footnote menu read the element name back from Tag.
            sprNotes_Sheet1.Cells(i, 0).Tag = strName
            ' If more than one row matches the searched element, each is highlighted, but intindex
            ' keeps the last match.
            If strSearchedElement = strName.Trim Then
                sprNotes_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intindex = i
            End If
            sprNotes_Sheet1.Cells(i, 0).Text = GetLabel(strName.Trim, strIndentation, False)
            ' The element name goes straight into the DataTable filter expression; a match adds
            ' the Mandatory suffix and blue text after the label.
            If dtMandatory.Select("ElementName ='" & strName.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(i, 0).Text = sprNotes_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblNotesEarningPerShare.Text = lblNotesEarningPerShare.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblNotesEarningPerShare.Text = lblNotesEarningPerShare.Text & " ( Consolidated )"
        End If

        ' Values are loaded only after every label and tag is in place. The active cell then moves
        ' to column 1 of the searched row, the current-year value beside the highlighted label.
        LoadEarningPerShare()
        If intindex <> -1 Then
            Me.sprNotes_Sheet1.SetActiveCell(intindex, 1)
        End If

        ' When another session holds the form, it stays viewable but Save and Delete are disabled
        ' and the red status shows where it is open. Otherwise this instance registers itself.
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

ExitHandler:
        Exit Sub
ErrorHandler:
        Call LogError(Err.Description, "frmEarningsPerShare_Load")
        Resume ExitHandler
    End Sub
    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Column 0 holds labels, so double-clicks there are ignored.
        If e.Column = 0 Then Exit Sub
        Call LoadExcelData(Me.sprNotes_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        ' PeachPuff marks note-text cells; their text is mirrored into txtNotetext so the larger
        ' box shows it, and btnRefresh writes it back.
        If Me.sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = System.Drawing.Color.PeachPuff Then
            Me.txtNotetext.Text = ""
            Me.txtNotetext.Text = Me.sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        If e.Row = -1 Then Exit Sub
        Dim strElementdata As String = ""
        ' Rule and definition come from the element name held in Tag, not from the displayed
        ' label.
        strElementdata = Me.sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim()
        If strElementdata <> "" Then
            txtRule.Text = LoadRule(strElementdata, False, "EarningsPerShare")
            txtDefination.Text = LoadLabelDefination(strElementdata, False)
        End If
        If Me.sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = System.Drawing.Color.PeachPuff Then
            Me.txtNotetext.Text = ""
            Me.txtNotetext.Text = Me.sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes go only on value cells. Column 1 is labelled with the current year and column
        ' 2 with the previous year; any other column leaves the year label as it was.
        If Me.sprNotes_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
        intFootNoteColumn = sprNotes_Sheet1.ActiveColumnIndex
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = Me.sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim

        If Me.sprNotes_Sheet1.ActiveColumnIndex = 1 Then
            Me.lblFootNoteFY.Text = strFY
        ElseIf Me.sprNotes_Sheet1.ActiveColumnIndex = 2 Then
            Me.lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note is written to the cell that was active when the footnote box was opened.
        Me.sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing sets an empty note rather than removing it, and still counts as a change.
        Me.sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub


    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click

        ' Proceeds only for a LightCyan cell in row 0. The title uses the current year for column
        ' 1 and the previous year for any other column, and the cell value is loaded as RTF.
        If Me.sprNotes_Sheet1.ActiveRowIndex <> 0 Or Me.sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor <> System.Drawing.Color.LightCyan Then Exit Sub
        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & If(sprNotes_Sheet1.ActiveColumnIndex = 1, strFY, strPreviousYear)
        frmDisclosure.rtxtDisclosure.Rtf = Me.sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Value()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrorHandler
        If MsgBox("Do you want to delete All Data saved in the " & lblNotesEarningPerShare.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The shared connection is rebuilt and opened only when closed or broken; any other state
        ' is used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesEarningPerShare] Where CompanyID = @CompanyID And FY = @FY"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.ExecuteNonQuery()
        ' Clears from column 1 rightward over all non-empty rows, so the column-0 labels and their
        ' tags survive the delete.
        Me.sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.NonEmptyRowCount, sprNotes_Sheet1.NonEmptyColumnCount - 1, True)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
ExitHandler:
        Exit Sub
ErrorHandler:
        Call LogError(Err.Description, Me.Name & "_btnDelete_Click")
        Resume ExitHandler
    End Sub

    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRow As Integer = Me.sprNotes_Sheet1.ActiveRowIndex
        Dim intCol As Integer = Me.sprNotes_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            ' Delete or Escape resets only a selected, unlocked cell, so locked label and formula
            ' cells keep their text.
            If Me.sprNotes_Sheet1.IsSelected(intRow, intCol) And Not Me.sprNotes_Sheet1.Cells(intRow, intCol).Locked Then
                Me.sprNotes_Sheet1.Cells(intRow, intCol).ResetText()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' Writes txtNotetext back only when the active cell is a PeachPuff note cell; otherwise
        ' confirming does nothing.
        If Me.sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = System.Drawing.Color.PeachPuff Then
            Me.sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' Column 4 of the selected validation row is used as a row index into ActiveSheet, whose
        ' column-0 cell is recoloured light purple before the validation list is rebuilt.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed, this sheet is revalidated, and the form is shown again,
        ' so the list reflects the sheet's current values.
        frmValidation.Close()
        ValidateOtherSheet(Me.sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
