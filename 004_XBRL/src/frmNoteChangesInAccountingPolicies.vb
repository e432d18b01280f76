''' <summary>
''' Shows a grid of element rows for changes in accounting policies and estimates, and loads and
''' saves its values through DRALETIX under the table name "NotesChangesInAccountingPolicies". Users
''' can also add cell footnotes, view rich-text disclosures and delete the saved data. On load,
''' column 0 is rewritten from raw element names to display labels, and the raw text is kept in each
''' cell's Tag, which the footnote and rule lookups read back later. blnDataChange is set by edits
''' and footnote or text changes, cleared by a successful save, and checked on close. When
''' GetFormStatus reports the form already open, save and delete are disabled.
''' </summary>
Public Class frmNoteChangesInAccountingPolicies
    ''' <summary>
    ''' True while the grid holds unsaved changes; only then does closing offer to save.
    ''' </summary>
    Private blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' Uses the same table name as LoadVerticleSpreadDetails so load and save address the same
        ' data; the outcome is read from blnSaved rather than from an exception.
        DRALETIX.SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesChangesInAccountingPolicies")
        ' The flag is cleared only when the save succeeded, so a close after a failure asks again.
        If DRALETIX.blnSaved = True Then blnDataChange = False
        If DRALETIX.blnSaved = True Then MsgBox("Saved Successfully") Else MsgBox("Data Not Saved")
L0:     Exit Sub
' Errors are logged and the handler leaves through L0, so the form stays open.
L1:     LogError(Err.Description, "frmNoteChangesInAccountingPolicies btnSave_Click")
        Resume L0
    End Sub
    Private Sub LoadChangesInAccountingPoliciesAndEstimates()
        On Error GoTo L1
        ' blnLoadFromSave is read right after this load returns, so the label reflects this load
        ' and not an earlier one.
        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesChangesInAccountingPolicies")
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteChangesInAccountingPolicies _ LoadChangesInAccountingPoliciesAndEstimates")
        Resume L0
    End Sub
    Private Sub frmNoteChangesInAccountingPolicies_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt is skipped when Save is disabled, as in a read-only instance; the close goes
        ' ahead whatever the answer or save outcome.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, read-only instances included.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub
    Private Sub frmNoteChangesInAccountingPolicies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These appearance lines run before On Error GoTo L1, so an exception here is not routed
        ' to LogError.
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        lblChangesInAccPolicy.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        frmMainForm.pnlMain.Visible = True
        On Error GoTo L1
        Dim intRow As Integer
        Dim intIndent As Integer
        Dim StrElement As String
        Dim strspace As String = ""
        Dim ActiveRowIdx As Integer = -1
        ' For each row, counts the leading spaces to keep the indent: "  Foo" gives strspace of
        ' two spaces, which GetLabel receives with the trimmed "Foo". The untrimmed text goes to
        ' Tag, so later readers call Trim on it.
        For intRow = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strspace = ""
            StrElement = Me.sprNotes_Sheet1.Cells(intRow, 0).Text
            ' Stops at the first non-space character; an empty cell leaves strspace empty.
            For intIndent = 0 To StrElement.Length - 1
                If StrElement.Substring(intIndent, 1) = " " Then
                    strspace = strspace & " "
                Else
                    Exit For
                End If
            Next
            sprNotes_Sheet1.Cells(intRow, 0).Tag = StrElement
            ' If several rows match strSearchedElement, each turns yellow but ActiveRowIdx keeps
            ' the last one.
            If strSearchedElement = StrElement.Trim Then
                sprNotes_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                ActiveRowIdx = intRow
            End If
            sprNotes_Sheet1.Cells(intRow, 0).Text = GetLabel(StrElement.Trim, strspace, False)
            ' Rows whose trimmed element appears in dtMandatory get the " -  (Mandatory)" suffix
            ' and blue text.
            If dtMandatory.Select("ElementName ='" & StrElement.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(intRow, 0).Text = sprNotes_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intRow, 0).ForeColor = System.Drawing.Color.Blue
            End If
        Next

        ' Any other report nature leaves the title unchanged; the delete prompt quotes this title.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblChangesInAccPolicy.Text = lblChangesInAccPolicy.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblChangesInAccPolicy.Text = lblChangesInAccPolicy.Text & " ( Consolidated )"
        End If

        ' Values are loaded after column 0 labels are rebuilt; the searched row is then focused in
        ' column 1, which the footnote and disclosure handlers treat as the strFY year.
        LoadChangesInAccountingPoliciesAndEstimates()
        If ActiveRowIdx <> -1 Then
            sprNotes_Sheet1.SetActiveCell(ActiveRowIdx, 1)
        End If

        ' Exits before setFormStatus, so an instance opened elsewhere keeps its status record and
        ' this one stays read-only.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            Exit Sub
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteChangesInAccountingPolicies_Load")
        Resume L0
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Element name comes from the active row's column 0 Tag. lblFootNoteFY changes only for
        ' columns 1 (strFY) and 2 (strPreviousYear), and the existing note is loaded for editing.
        If sprNotes_Sheet1.ActiveColumnIndex <> -1 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = DRALETIX.strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = DRALETIX.strPreviousYear
            End If
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to whichever cell is active when Ok is pressed.
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Stores an empty note and still counts as a change.
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hides the panel without touching the note or blnDataChange.
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells are treated as holding disclosure RTF; the active column picks the
        ' year shown in the title, and other columns do nothing.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = System.Drawing.Color.LightCyan Then
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        ' Any answer other than Yes aborts before the database is touched.
        If MsgBox("Do you want to delete All Data saved in the " & lblChangesInAccPolicy.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' The shared connection is replaced and opened only when it is closed or broken; an open
        ' one is reused.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' Scoped to the current company, year and report type; a Nothing strFY is sent as an empty
        ' string.
        StrSql = "Delete From [NotesChangesInAccountingPolicies] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdDeleteData As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDeleteData.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDeleteData.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDeleteData.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDeleteData.ExecuteNonQuery()
        ' Clears from column 1 through the last column for every row, so the column 0 labels stay;
        ' with three columns, columns 1 and 2 are cleared.
        sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount - 1, True)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteChangesInAccountingPolicies - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Double-clicking any column except the label column hands that cell to
        ' XBRLCostAudit.LoadExcelData.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(Me.sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        ' Any edit marks the grid changed; a PeachPuff cell's text is mirrored into txtNotetext,
        ' which btnRefresh can write back.
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case sprNotes_Sheet1.ActiveColumnIndex()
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
    End Sub
    ''' <summary>
    ''' Same PeachPuff mirroring as on edit, then the entered row's rule and label definition are
    ''' loaded from its column 0 Tag.
    ''' </summary>
    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        txtNotetext.Text = ""
        Select Case sprNotes_Sheet1.ActiveColumnIndex()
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

        ' A row of -1 is skipped; an empty trimmed Tag skips the lookups, leaving the previous
        ' rule and definition shown.
        If e.Row <> -1 Then
            Dim strElement As String = ""

            strElement = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElement <> "" Then
                txtRule.Text = LoadRule(strElement, False, "DisclosureOfAccountingPoliciesChangesInAccountingPoliciesAndEstimates")
                txtDefination.Text = LoadLabelDefination(strElement, False)
            End If
        End If
    End Sub

    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRow As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprNotes_Sheet1.ActiveColumnIndex
        ' Delete or Escape resets the text of the active cell only when it is selected and
        ' unlocked.
        If (e.KeyCode = Windows.Forms.Keys.Delete) Or (e.KeyCode = Windows.Forms.Keys.Escape) Then
            If sprNotes_Sheet1.IsSelected(intRow, intCol) And (Not sprNotes_Sheet1.Cells(intRow, intCol).Locked) Then
                sprNotes_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Cancel aborts; otherwise text is assigned only to a PeachPuff cell, and other cells are
        ' left unchanged without a message.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        ' When blnValidateData is True, column 4 of the validation grid's active row holds a row
        ' index, and that row's column 0 in ActiveSheet is tinted (192,192,255). The validation
        ' form is then closed, rebuilt by ValidateOtherSheet and shown again.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidateOtherSheet(Me.sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
