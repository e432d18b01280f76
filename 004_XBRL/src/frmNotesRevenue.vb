''' <summary>
''' A data-entry form that edits one grid whose column 0 holds element labels and whose other
''' columns hold values, loaded from and saved to the NotesRevenueFY12 table. Load rewrites each
''' label for display and keeps the raw label in the cell Tag, which the footnote, rule lookup and
''' validation handlers later read back. Edits, footnotes, double-click imports and text assignment
''' set blnDataChange; only a successful save clears it, and closing offers to save while it is set.
''' Cell back colours choose behaviour: PeachPuff cells mirror their text into txtNotetext, and
''' LightCyan cells hold RTF shown in the disclosure form.
''' </summary>
Public Class frmNotesRevenue
    Private blnDataChange As Boolean
    Private intFootNoteRow As Integer, intFootNoteCol As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm
    End Sub

    Private Sub frmNotesRevenue_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt is skipped when Save is disabled, which Load does when the form is open
        ' elsewhere; closing is never cancelled, whatever the answer.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, whether or not the user saved.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Renamed
        SaveVerticleSpreadDetails(sprRevenue_Sheet1, "NotesRevenueFY12")
        ' blnSaved is read right after the save call, so a failed save leaves blnDataChange set
        ' and the closing prompt will appear again.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Exit_Err:    Exit Sub
' Any runtime error is logged and execution resumes at Exit_Err, so no exception reaches the
' caller and no message box is shown.
Err_Renamed: LogError(Err.Description, "frmNotesRevenue_btnSave_Click")
        Resume Exit_Err
    End Sub

    Private Sub frmNotesRevenue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Renamed
        Dim strLabel As String, intRow As Integer, intIndex As Integer, strSpace As String = ""
        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprRevenue_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        ' Counts only leading spaces: for "   Sales", strSpace becomes three spaces and the loop
        ' exits at "S"; inner spaces are never counted.
        For intRow = 0 To sprRevenue_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strLabel = sprRevenue_Sheet1.Cells(intRow, 0).Text
            For intIndex = 0 To strLabel.Length - 1
                If strLabel.Substring(intIndex, 1) = " " Then
                    strSpace = strSpace & " "
                    Continue For
                End If
                Exit For
            Next intIndex
            ' The Tag keeps the untrimmed original label because the display text is replaced on
            ' the next lines; later handlers trim the Tag to recover the element name.
            sprRevenue_Sheet1.Cells(intRow, 0).Tag = strLabel
            If strSearchedElement = strLabel.Trim Then
                sprRevenue_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
            End If
            sprRevenue_Sheet1.Cells(intRow, 0).Text = GetLabel(strLabel.Trim, strSpace, False)
            ' Rows whose trimmed label is found in dtMandatory get a suffix and blue text.
            If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then
                sprRevenue_Sheet1.Cells(intRow, 0).Text = sprRevenue_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprRevenue_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next intRow
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If
        ' Values are loaded after the labels are formatted, and the heading already carries the
        ' report type.
        LoadVerticleSpreadDetails(sprRevenue_Sheet1, "NotesRevenueFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        ' When the status check is true, editing actions are disabled and Load exits before
        ' setFormStatus, so this instance does not register itself.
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
Exit_Err:    Exit Sub
Err_Renamed: LogError(Err.Description, "frmNotesRevenue_Load")
        Resume Exit_Err
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Renamed
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' The shared connection is reopened only when it is Closed or Broken; any other state is
        ' reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [NotesRevenueFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' A null strFY is sent as an empty string.
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The same intNatureOfReport value that picks the heading suffix in Load filters the rows
        ' deleted here.
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        ' Clearing starts at column 1 so the label column stays; with 3 columns it clears columns
        ' 1 and 2 across all non-empty rows.
        sprRevenue_Sheet1.ClearRange(0, 1, sprRevenue_Sheet1.NonEmptyRowCount, sprRevenue_Sheet1.ColumnCount - 1, True)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
Exit_Err:    Exit Sub
Err_Renamed: LogError(Err.Description, "frmNotesRevenue_btnDelete_Click")
        Resume Exit_Err
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The title passed for printing is the form caption followed by " For F.Y. " and strFY.
        PrintSpreadSheet(sprRevenue, Me.Text & " For F.Y. " & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to value cells; a right-click menu choice on the label column does
        ' nothing.
        If sprRevenue_Sheet1.ActiveColumnIndex <> 0 Then
            ' The position is stored because the active cell may change while the panel is open;
            ' btnOk_Click and btnClear_Click write to this stored cell.
            intFootNoteRow = sprRevenue_Sheet1.ActiveRowIndex
            intFootNoteCol = sprRevenue_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprRevenue_Sheet1.Cells(sprRevenue_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 shows the current FY and column 2 the previous year; for any other column
            ' the label keeps its earlier text.
            If sprRevenue_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprRevenue_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprRevenue_Sheet1.Cells(sprRevenue_Sheet1.ActiveRowIndex, sprRevenue_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells are treated as disclosures, and their Value is loaded as RTF.
        If sprRevenue_Sheet1.Cells(sprRevenue_Sheet1.ActiveRowIndex, sprRevenue_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprRevenue_Sheet1.Cells(sprRevenue_Sheet1.ActiveRowIndex, sprRevenue_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Writes to the cell that was active when the footnote panel was opened.
        sprRevenue_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing writes an empty note to the stored cell and counts as a change.
        sprRevenue_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel hides the panel without touching the note or blnDataChange.
        grpFootNote.Visible = False
    End Sub

    Private Sub sprRevenue_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprRevenue.CellDoubleClick
        ' Double-clicking a label cell does not import data.
        If e.Column = 0 Then
            Exit Sub
        End If
        LoadExcelData(sprRevenue_Sheet1, e.Row, e.Column)
        blnDataChange = True
    End Sub

    Private Sub sprRevenue_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprRevenue.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' Typing in a PeachPuff cell keeps txtNotetext in step with it; for other cells the box is
        ' emptied.
        If sprRevenue_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprRevenue_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprRevenue_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprRevenue.EnterCell
        ' A row of -1 is skipped, so no cell is read for it.
        If e.Row <> -1 Then
            Dim strTag As String = ""
            ' The rule and definition lookups use the element name from column 0's Tag, not its
            ' display text.
            strTag = sprRevenue_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strTag <> "" Then
                txtRule.Text = LoadRule(strTag, False, "Revenue")
                txtDefination.Text = LoadLabelDefination(strTag, False)
            End If
            txtNotetext.Text = ""
            If sprRevenue_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprRevenue_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' The confirmed text is written only when the active cell is PeachPuff; otherwise nothing
        ' changes and blnDataChange stays as it was.
        If sprRevenue_Sheet1.Cells(sprRevenue_Sheet1.ActiveRowIndex, sprRevenue_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprRevenue_Sheet1.Cells(sprRevenue_Sheet1.ActiveRowIndex, sprRevenue_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' When blnValidateData is set, column 4 of the validation grid's active row supplies a row
        ' index whose label cell is recoloured before the grid is discarded.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed before validating, so Show after ValidatePLSheet displays
        ' a freshly created default instance.
        frmValidation.Close()
        ValidatePLSheet(sprRevenue_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

End Class
