''' <summary>
''' Shows the construction contract note elements in a spreadsheet, loads and saves their values in
''' the NotesConstructionContractsFY12 table, and lets the user attach footnotes and edit long text
''' cells. Load relabels each row's first column for display but keeps the raw element name in the
''' cell's Tag, which the footnote and cell-entry handlers read back. blnDataChange records edits so
''' that closing can offer to save, and intFootNoteRow/intFootNoteColumn hold the footnote panel's
''' target cell from opening until OK or Clear. A form-status record is claimed on load and released
''' on close; if another session already holds it, save and delete are disabled.
''' </summary>
Public Class frmNotesConstructionContracts
    ''' <summary>
    ''' Set by edits, by entering cells and by footnote changes; cleared only after a successful
    ''' save. FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell that the footnote panel targets, captured when the panel is
    ''' opened.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer
    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub
    Private Sub frmNotesConstructionContracts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts only when there are unsaved changes and saving is allowed. A read-only instance
        ' has btnSave disabled, so it closes without asking.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Reuses the save handler, so its success or failure message still appears during
                ' closing.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, whatever the answer to the prompt, and releases the status record
        ' claimed in Load.
        deleteFormStatus(Me.Name)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Handler
        SaveVerticleSpreadDetails(sprConstruction_Sheet1, "NotesConstructionContractsFY12")
        ' The outcome comes from blnSaved, which is not a local of this method. The save routine
        ' above is expected to set it.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Exit_PROC:
        Exit Sub
' Any error is logged under this method's name and the method exits without showing a message box.
Err_Handler:
        LogError(Err.Description, "frmNotesConstructionContracts_btnSave_Click")
        Resume Exit_PROC
    End Sub
    Private Sub frmNotesConstructionContracts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprConstruction_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        Dim i As Integer
        Dim K As Integer
        Dim lbl As String
        Dim strIndentation As String = ""
        ' For each non-empty row, leading spaces of the element name are counted to keep its
        ' indentation. For example, "  Revenue" gives strIndentation of two spaces and calls
        ' GetLabel("Revenue", "  ", False).
        For i = 0 To sprConstruction_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            lbl = sprConstruction_Sheet1.Cells(i, 0).Text
            For K = 0 To lbl.Length - 1
                If lbl.Substring(K, 1) = " " Then
                    strIndentation = strIndentation & " "
                Else
                    Exit For
                End If
            Next
            ' The Tag keeps the untrimmed element name and must be set before Text is replaced
            ' with the display label. Later handlers trim it to look up rules, definitions and
            ' footnote names.
            sprConstruction_Sheet1.Cells(i, 0).Tag = lbl
            If strSearchedElement = lbl.Trim Then
                sprConstruction_Sheet1.Cells(i, 0).BackColor = Color.Yellow
            End If
            sprConstruction_Sheet1.Cells(i, 0).Text = GetLabel(lbl.Trim, strIndentation, False)
            ' Rows whose trimmed name appears in dtMandatory get a "(Mandatory)" suffix and blue
            ' text, added after the label text has been set.
            If dtMandatory.Select("ElementName ='" & lbl.Trim & "'").Length > 0 Then
                sprConstruction_Sheet1.Cells(i, 0).Text = sprConstruction_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprConstruction_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next i
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If
        ' Saved values are loaded only after the labels are rewritten. blnLoadFromSave, read next,
        ' decides whether the "filled from" label shows.
        LoadVerticleSpreadDetails(sprConstruction_Sheet1, "NotesConstructionContractsFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        ' If another session holds this form's status, the form becomes read-only and shows that
        ' session's computer name. Otherwise this instance claims the status.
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
Exit_PROC:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesConstructionContracts_Load")
        Resume Exit_PROC
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened when it is closed or broken; any other state is
            ' used as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Removes every saved row for the current company, financial year and report type,
            ' passed as parameters.
            StrSql = "Delete From [NotesConstructionContractsFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdDelete.Parameters.AddWithValue("@FY", strFY)
            cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdDelete.ExecuteNonQuery()
            ' Clears data only, from column 1 through the last column, for the non-empty rows, so
            ' the labels in column 0 stay.
            sprConstruction_Sheet1.ClearRange(0, 1, sprConstruction_Sheet1.NonEmptyRowCount, sprConstruction_Sheet1.ColumnCount - 1, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
Exit_PROC:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesConstructionContracts_btnDelete_Click")
        Resume Exit_PROC
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprConstruction, Me.Text & " For F.Y. " & strFY, "GalreRen XBRL")
    End Sub
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds labels, so footnotes apply only to value columns. Column 1 maps to strFY
        ' and column 2 to strPreviousYear; any other column leaves lblFootNoteFY unchanged.
        If sprConstruction_Sheet1.ActiveColumnIndex <> 0 Then 'If Column Header
            intFootNoteRow = sprConstruction_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprConstruction_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprConstruction_Sheet1.Cells(sprConstruction_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprConstruction_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprConstruction_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' Prefills the panel with the cell's existing note so it can be edited or cleared.
            txtFootNote.Text = sprConstruction_Sheet1.Cells(sprConstruction_Sheet1.ActiveRowIndex, sprConstruction_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' LightCyan marks disclosure cells whose Value holds RTF. The title uses strFY for column
        ' 1 and strPreviousYear for any other column.
        If sprConstruction_Sheet1.Cells(sprConstruction_Sheet1.ActiveRowIndex, sprConstruction_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & If(sprConstruction_Sheet1.ActiveColumnIndex = 1, strFY, strPreviousYear)
            frmDisclosure.rtxtDisclosure.Rtf = sprConstruction_Sheet1.Cells(sprConstruction_Sheet1.ActiveRowIndex, sprConstruction_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' This writes to the cell that was active when the panel was opened.
        sprConstruction_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clears the note of the stored target cell, not the currently active cell, and counts
        ' this as a change.
        sprConstruction_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the panel without touching the note or blnDataChange.
        grpFootNote.Visible = False
    End Sub
    Private Sub sprConstruction_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprConstruction.CellDoubleClick
        ' Double-clicking a value cell loads external data into that cell. Label cells in column 0
        ' are ignored.
        If e.Column <> 0 Then
            LoadExcelData(sprConstruction_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub sprConstruction_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprConstruction.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' PeachPuff marks text cells whose content is mirrored in txtNotetext for longer editing.
        ' btnRefresh writes it back.
        If sprConstruction_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprConstruction_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub
    Private Sub sprConstruction_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprConstruction.EnterCell
        Dim strTag As String
        ' Merely entering a cell marks the data as changed, so closing prompts even if nothing was
        ' typed.
        blnDataChange = True
        ' Row -1 is skipped because it is not a data row.
        If e.Row <> -1 Then
            strTag = ""
            strTag = sprConstruction_Sheet1.Cells(e.Row, 0).Tag.Trim
            ' Rule and definition lookups run only for rows with a non-empty element name.
            ' Otherwise the previous texts remain.
            If strTag <> "" Then
                txtRule.Text = LoadRule(strTag, False, "ConstructionContracts")
                txtDefination.Text = LoadLabelDefination(strTag, False)
            End If
            txtNotetext.Text = ""
            If sprConstruction_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprConstruction_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Any answer other than Cancel proceeds, but the text is copied only into a PeachPuff
        ' cell.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprConstruction_Sheet1.Cells(sprConstruction_Sheet1.ActiveRowIndex, sprConstruction_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprConstruction_Sheet1.Cells(sprConstruction_Sheet1.ActiveRowIndex, sprConstruction_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ' Before validation re-runs, the row whose index is stored in column 4 of the selected
            ' validation row gets its label recoloured.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' Validation runs again for this sheet, and the validation form is then reshown with the
        ' new results.
        ValidateOtherSheet(sprConstruction_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
