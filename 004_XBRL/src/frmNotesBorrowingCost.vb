''' <summary>
''' Edits the borrowing-cost notes in a spread sheet. Column 0 holds element labels, column 1 holds
''' current-year values and column 2 holds previous-year values. On load, each raw element name is
''' kept in the cell's Tag while its Text becomes an indented display label, and then saved values
''' are pulled from the NotesBorrowingCostFY12 table, which Save and Delete also use. Edit, key,
''' footnote and refresh handlers set blnDataChange, only a successful save clears it, and closing
''' checks it. Form status is registered on load and removed on closing, so another open copy gets
''' Save and Delete disabled.
''' </summary>
Public Class frmNotesBorrowingCost
    ''' <summary>
    ''' Unsaved-changes flag read by the closing handler; it is reset only when blnSaved is True
    ''' after a save, so a failed save still triggers the prompt on close.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell that was active when the footnote box opened, kept so OK and
    ''' Clear write to that cell even if the user has since moved to another one.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub
    ''' <summary>
    ''' Errors jump to L1, are logged and then leave through L0 without either message box, so the
    ''' change flag is left as it was.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesBorrowingCostFY12")
        ' blnSaved is read straight after SaveVerticleSpreadDetails; only a True value clears the
        ' change flag.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBorrowingCost_ btnNotesSave_Click")
        Resume L0
    End Sub
    ''' <summary>
    ''' Fills the value columns from the same table that Save writes, then shows lblFillFrom only
    ''' when blnLoadFromSave is True after the load.
    ''' </summary>
    Private Sub LoadBorrowingCost()
        On Error GoTo L1
        LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesBorrowingCostFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBorrowingCost _ LoadBorrowingCost")
        Resume L0
    End Sub

    Private Sub frmNotesGovernmentGrantsAndSubsidies_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Copies with Save disabled never prompt. Answering No just closes, because the closing is
        ' never cancelled.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs whatever the answer was, so the form's status entry is removed on every close.
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Column 0 must be relabelled before LoadBorrowingCost runs, and the matched row can only
    ''' become active after the data is loaded.
    ''' </summary>
    Private Sub frmBorrowingCost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblSubsidies.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        Dim lngRowCtr As Integer
        Dim intChar As Integer
        Dim StrName As String
        Dim strSpace As String = ""
        Dim intActiveRow As Integer = -1
        ' Only rows up to NonEmptyRowCount are relabelled; rows below that keep their designer
        ' text and get no Tag.
        For lngRowCtr = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            StrName = sprNotes_Sheet1.Cells(lngRowCtr, 0).Text
            ' Counts leading spaces up to the first other character. For example, "   Interest"
            ' gives a three-space strSpace, which is passed to GetLabel so the label keeps its
            ' indent. An empty name skips the loop.
            For intChar = 0 To StrName.Length - 1
                If StrName.Substring(intChar, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed raw name goes into Tag because Text is replaced just below, and the
            ' EnterCell and footnote handlers read the element name back from Tag.
            sprNotes_Sheet1.Cells(lngRowCtr, 0).Tag = StrName
            ' When more than one row matches, the last one wins as the active row.
            If strSearchedElement = StrName.Trim Then
                sprNotes_Sheet1.Cells(lngRowCtr, 0).BackColor = System.Drawing.Color.Yellow
                intActiveRow = lngRowCtr
            End If
            sprNotes_Sheet1.Cells(lngRowCtr, 0).Text = GetLabel(StrName.Trim, strSpace, False)
            ' The name is placed inside single quotes in the DataTable filter; rows that match get
            ' a " -  (Mandatory)" suffix and blue text.
            If dtMandatory.Select("ElementName ='" & StrName.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(lngRowCtr, 0).Text = sprNotes_Sheet1.Cells(lngRowCtr, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(lngRowCtr, 0).ForeColor = System.Drawing.Color.Blue
            End If
        Next
        ' Report types other than these two leave the title unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Consolidated )"
        End If
        LoadBorrowingCost()
        ' The cursor lands on the current-year column of the searched element.
        If intActiveRow <> -1 Then
            sprNotes_Sheet1.SetActiveCell(intActiveRow, 1)
        End If
        ' When GetFormStatus returns True, this copy becomes view-only and the label names the
        ' computer reported in UserCompName; otherwise this form registers itself.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = System.Drawing.Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBorrowingCost_Load")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds labels, so footnotes can only go on value cells. Column 1 is labelled
        ' with strFY and column 2 with strPreviousYear; any other column leaves lblFootNoteFY as
        ' it was.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprNotes_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell that was active when the footnote box was opened.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        ' A changed footnote counts as unsaved data, so closing will offer to save.
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing sets the captured cell's note to an empty string.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel hides the box without touching the note or the change flag.
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Disclosure RTF is read only from row 0, in column 1 for the current year or column 2 for
        ' the previous year; other cells do nothing.
        If sprNotes_Sheet1.ActiveRowIndex = 0 Then
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblSubsidies.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when it is Closed or Broken; an open
            ' connection is reused.
            If (cnDraleTix.State = ConnectionState.Closed) Or (cnDraleTix.State = ConnectionState.Broken) Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Company and report type are integers placed straight into the text; FY goes in as a
            ' parameter, and a Nothing value becomes an empty string.
            StrSql = "Delete From [NotesBorrowingCostFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim cmdTp As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdTp.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdTp.ExecuteNonQuery()
            ' Clears from column 1 across ColumnCount - 1 columns, so the column 0 labels stay.
            ' The change flag is left untouched because the database rows are already gone.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount - 1, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBorrowingCost - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' A double-click on a value cell passes that cell to LoadExcelData; label cells are
        ' ignored.
        If e.Column <> 0 Then
            LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        ' txtNotetext is cleared and then filled only for PeachPuff cells in columns 1 and 2, so
        ' for any other cell it stays empty.
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprNotes_Sheet1.Cells(e.Row, 1).BackColor = System.Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(e.Row, 2).BackColor = System.Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' Row -1 is handled as having no cell to describe, so the handler leaves at once.
        If e.Row = -1 Then
            Exit Sub
        End If
        Dim strElementName As String = ""
        ' Reads the raw name saved in Tag during load. A row with an empty name leaves txtRule and
        ' txtDefination holding the previous row's text.
        strElementName = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
        If Not strElementName = "" Then
            txtRule.Text = LoadRule(strElementName, False, "BorrowingCost")
            txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If

        txtNotetext.Text = ""
        ' Uses the active cell rather than the event row. PeachPuff cells show their text for
        ' editing in txtNotetext.
        Select Case sprNotes_Sheet1.ActiveColumnIndex
            Case 1
                If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).BackColor = System.Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).BackColor = System.Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select
    End Sub

    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRow As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprNotes_Sheet1.ActiveColumnIndex

        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then

            ' Delete or Escape resets the text only when the active cell is selected and not
            ' locked.
            If sprNotes_Sheet1.IsSelected(intRow, intCol) And Not sprNotes_Sheet1.Cells(intRow, intCol).Locked = True Then

                sprNotes_Sheet1.Cells(intRow, intCol).ResetText()
                blnDataChange = True

            End If

        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' Writes the edited text back only to a PeachPuff cell, the same kind of cell whose text
        ' EnterCell and EditChange put in txtNotetext.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = System.Drawing.Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' Column 4 of the validation grid's active row holds a row index for ActiveSheet; that
        ' row's label cell is given a lavender color before validation is run again.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed before ValidateOtherSheet and shown again afterwards, so
        ' it displays the new results.
        frmValidation.Close()
        ValidateOtherSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprNotes_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick

    End Sub
End Class
