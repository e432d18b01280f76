' Shows the foreign exchange transactions note as an MDI child spreadsheet for the current company
' and financial year. Load turns the raw element names in column 0 into display labels and keeps
' each raw name in the cell Tag. The footnote, rule lookup and mandatory marking all read that
' Tag. The shared helpers load and save the grid against the NotesForeignExchangeTransactions
' table, and blnDataChange records unsaved edits so the close handler can prompt for them. A
' form-status record stops a second session from editing: the duplicate copy opens with Save and
' Delete disabled.
Imports System.Data.SqlClient

Public Class frmNoteForeignExchangeTransaction

    ''' <summary>
    ''' Set by edits, footnote changes and text assignment; cleared only by a successful save.
    ''' </summary>
    Private blnDataChange As Boolean
    ''' <summary>
    ''' The footnote cell is fixed when the footnote box opens, so moving the selection afterwards
    ''' does not change where Ok or Clear write.
    ''' </summary>
    Private intFootNoteRow As Integer
    Private intFootNoteCol As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm

    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Column 0 holds the element labels, so only value columns load external data.
        If e.Column <> 0 Then
            LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        ' Any keystroke in a cell marks the form dirty. For PeachPuff cells, the side text box
        ' mirrors the cell text so longer text can be read and edited there.
        blnDataChange = True
        txtNotetext.Text = ""
        If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        ' The blnSaved flag is checked right after the helper call. Only a successful save clears
        ' the dirty flag, which lets FormClosing know whether the save worked.
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesForeignExchangeTransactions")
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteForeignExchangeTransaction_ btnSave_Click")
        MsgBox("Data Not Saved")
        ' Every failure is logged and reported as not saved, then leaves through L0.
        Resume L0
    End Sub

    Private Sub LoadForeignExchangeTransactions()
        On Error GoTo L1

        LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesForeignExchangeTransactions")
        ' The label is shown when blnLoadFromSave is set after loading.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteForeignExchangeTransaction _ LoadForeignExchangeTransactions")
        Resume L0
    End Sub

    Private Sub frmNoteForeignExchangeTransaction_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A read-only copy has Save disabled, so it closes without asking even if cells were
        ' edited.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            ' A save that fails keeps the form open, so the edits are kept.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The EventArgs from the close event is passed straight to the Save handler, which
                ' does not read it.
                btnSave_Click(sender, e)
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Runs on every close that is not cancelled and releases the record made by setFormStatus
        ' in Load.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmNoteForeignExchangeTransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        lblForeignTransaction.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Me.BackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprNotes_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))

        ' Locking runs before the label loop. Delete and Escape in KeyDown then leave the locked
        ' cells alone.
        LockFormulaFields(sprNotes, 1, 2)
        Dim i As Integer, j As Integer, strLabel As String
        Dim strSpace As String = ""
        Dim IntActiveRow As Integer = -1

        ' Counts the leading spaces of each raw label to keep its indent. For example, "  Revenue"
        ' gives strSpace of two spaces, a Tag of "  Revenue" and a trimmed name of "Revenue".
        ' GetLabel then builds the display text from that name and indent.
        For i = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strLabel = sprNotes_Sheet1.Cells(i, 0).Text
            For j = 0 To strLabel.Length - 1
                If strLabel.Substring(j, 1) = " " Then
                    strSpace = strSpace + " "
                Else
                    Exit For
                End If
            Next

            sprNotes_Sheet1.Cells(i, 0).Tag = strLabel


            ' The element searched for elsewhere is painted yellow. Its row is remembered so the
            ' cursor can be placed on it after the data loads.
            If strSearchedElement = strLabel.Trim() Then
                sprNotes_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                IntActiveRow = i
            End If

            sprNotes_Sheet1.Cells(i, 0).Text = GetLabel(strLabel.Trim, strSpace, False)
            ' Rows whose trimmed element name appears in dtMandatory get a "(Mandatory)" suffix
            ' and blue text. Only the display text changes; the Tag keeps the raw name.
            If dtMandatory.Select("ElementName ='" & strLabel.Trim() & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(i, 0).Text = sprNotes_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next

        ' The report type is added to the heading. Because btnDelete uses this heading in its
        ' prompt, the prompt names the report type too.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblForeignTransaction.Text = lblForeignTransaction.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblForeignTransaction.Text = lblForeignTransaction.Text & " ( Consolidated )"
        End If

        LoadForeignExchangeTransactions()
        If IntActiveRow <> -1 Then
            ' Column 1 is chosen so the cursor lands on the first value cell of the searched row,
            ' not on its label.
            sprNotes_Sheet1.SetActiveCell(IntActiveRow, 1)
        End If

        ' If another session already holds this form, this copy is read-only and shows who has it
        ' open. Otherwise this form registers itself.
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
L1:     LogError(Err.Description, "frmNoteForeignExchangeTransaction_Load")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' Row and column are saved here for btnOk and btnClear. The element name is read from
            ' the Tag, so it is the raw name and not the display label.
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteCol = sprNotes_Sheet1.ActiveColumnIndex
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 stands for the current year and column 2 for the previous year. Any other
            ' column leaves the year label as it was.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell that was active when the box opened.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub DisclosureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisclosureToolStripMenuItem.Click
        ' Only LightCyan cells open the disclosure window. Their value is loaded as RTF into the
        ' rich text box.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        'to delete all data

        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the " & lblForeignTransaction.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            ' The shared connection is replaced and opened only when it is closed or broken. An
            ' open connection is used as it is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then 'Checks whether Coonection closed or not
                cnDraleTix = New SqlConnection(strRegConnectionString) 'Open a new connection

                cnDraleTix.Open()
            End If
            StrSql = "Delete From [NotesForeignExchangeTransactions] Where CompanyID = @CompanyID And FY = @FY" _
                        & " And ReportType = @ReportType"
            Dim cms As New SqlCommand(StrSql, cnDraleTix)
            cms.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' A null FY is replaced by an empty string so the parameter always carries a value.
            cms.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
            cms.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cms.ExecuteNonQuery()
            ' Starts at column 1 and spans ColumnCount - 1 columns, so the label column is kept.
            ' The final True clears data only and keeps cell colours and locks.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.NonEmptyRowCount, sprNotes_Sheet1.ColumnCount - 1, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteForeignExchangeTransaction - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim row As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim col As Integer = sprNotes_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            ' Clears only an unlocked active cell that is still selected, so formula cells survive
            ' Delete and Escape.
            If sprNotes_Sheet1.IsSelected(row, col) And Not sprNotes_Sheet1.Cells(row, col).Locked Then
                sprNotes_Sheet1.Cells(row, col).ResetText()
            End If
        End If
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' Row -1 is skipped. For other rows, the rule and definition are looked up by the trimmed
        ' raw element name from the Tag.
        If e.Row <> -1 Then
            Dim strElmnt As String = ""
            strElmnt = Trim(sprNotes_Sheet1.Cells(e.Row, 0).Tag)
            If strElmnt <> "" Then
                txtRule.Text = LoadRule(strElmnt, False, "EffectsOfChangesInForeignExchangeRates")
                txtDefination.Text = LoadLabelDefination(strElmnt, False)
            End If
            txtNotetext.Text = ""
            If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = ""
                txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Cancelling the confirmation leaves the cell unchanged. After OK, the text is written
        ' back only when the active cell is PeachPuff.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = vbCancel Then
            Exit Sub
        End If
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidateData.Click
        ' Before validating again, the row picked in the validation grid is recoloured. Column 4
        ' of that grid gives the row index in ActiveSheet. The validation window is then closed
        ' and reopened so it shows the new results.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(255, Byte))
        End If
        frmValidation.Close()
        ValidatePLSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprNotes_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick
    End Sub
End Class
