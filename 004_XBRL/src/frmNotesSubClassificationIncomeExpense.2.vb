' Shows a spread grid of note and income/expense elements for the current company and financial
' year, fills its values from one table on Load, and writes them back or deletes them in that same
' table. Load turns column 0 into display labels but keeps each row's raw element text in the cell
' Tag, which later handlers read to fetch rules, definitions and footnote element names. Edits,
' footnotes and note-text changes set the shared blnDataChange flag, which FormClosing checks
' before offering to save. A form-status record is checked on Load, and when it reports the form
' as already open, Save and Delete are disabled; deleteFormStatus runs on every close. The
' footnote panel stores the active cell in two fields when it opens, and its OK and Clear buttons
' write to that stored cell.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Partial Public Class frmNotesSubClassificationIncomeExpense
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and column of the cell whose footnote is being edited, captured when the panel opens.
    ''' They stay 0 until the menu item first sets them.
    ''' </summary>
    Private intFootNoteRow As Integer, intFootNoteCol As Integer

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Handler
        ' The table name must match the one used by Load and Delete so all three act on the same
        ' rows.
        Call SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesSubclassificationAndNotesOnIncomeAndExpensesFY12")
        ' The change flag is cleared only when blnSaved reports success; an error jumps past
        ' this line and leaves the flag set.
        If blnSaved Then blnDataChange = False
        If blnSaved Then MsgBox("Saved Successfully") Else MsgBox("Data Not Saved")
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesSubClassificationIncomeExpense_btnSave_Click")
        Resume Exit_Handler
    End Sub

    Private Sub frmNotesSubClassificationIncomeExpense_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are changes and Save is enabled, so a copy opened
        ' with Save disabled closes silently. The close is never cancelled: answering No discards
        ' the changes.
        If blnDataChange AndAlso btnSave.Enabled Then
            Dim intAns As Integer = MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If intAns = vbYes Then
                ' Calls the Save handler directly, so its success or failure message still shows
                ' during closing.
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmNotesSubClassificationIncomeExpense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        Dim intRow As Integer
        Dim intCount As Integer
        Dim strElement As String
        Dim strSpaces As String = ""
        Dim intSearchRow As Integer = -1
        frmMainForm.pnlMain.Visible = True
        Me.lblHeading.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width
        Me.lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        ' For each used row, the leading spaces of column 0 are counted and passed to GetLabel,
        ' keeping the row's indentation in its label. For example, "  Revenue" gives two spaces
        ' and the trimmed element "Revenue".
        For intRow = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strSpaces = ""
            strElement = sprNotes_Sheet1.Cells(intRow, 0).Text
            ' Stops at the first non-space character. A cell made only of spaces yields as many
            ' spaces as its length.
            For intCount = 0 To strElement.Length - 1
                If strElement.Substring(intCount, 1) = " " Then
                    strSpaces = strSpaces & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed original text goes into the Tag before the cell text is replaced with
            ' a label. EnterCell and the footnote menu depend on this Tag.
            sprNotes_Sheet1.Cells(intRow, 0).Tag = strElement
            ' If several rows match the searched element, all are highlighted and the last one
            ' becomes the row activated after loading.
            If strSearchedElement = strElement.Trim() Then
                sprNotes_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intSearchRow = intRow
            End If
            sprNotes_Sheet1.Cells(intRow, 0).Text = GetLabel(strElement.Trim(), strSpaces, False)
            ' Elements listed in dtMandatory get a "(Mandatory)" suffix and blue text.
            If dtMandatory.Select("ElementName ='" & strElement.Trim() & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(intRow, 0).Text = sprNotes_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            Me.lblHeading.Text = Me.lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            Me.lblHeading.Text = Me.lblHeading.Text & " ( Consolidated )"
        End If

        Call LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesSubclassificationAndNotesOnIncomeAndExpensesFY12")
        If blnLoadFromSave = True Then lblFillFrom.Visible = True Else lblFillFrom.Visible = False
        ' The first value column of the matching row is activated, not its label column.
        If intSearchRow <> -1 Then
            sprNotes_Sheet1.SetActiveCell(intSearchRow, 1)
        End If
        '/ Form Status 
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
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesSubClassificationIncomeExpense_Load")
        Resume Exit_Handler
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        ' Any answer other than Yes leaves the data untouched.
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> vbYes Then Exit Sub

        ' The connection is reopened only when closed or broken, using a new connection built from
        ' strRegConnectionString.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesSubclassificationAndNotesOnIncomeAndExpensesFY12] Where CompanyID =@CompanyID And FY =@FY"
        Dim ObjCommand As SqlCommand
        ObjCommand = New SqlCommand(StrSql, cnDraleTix)
        ObjCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If strFY is Nothing, an empty string is sent as the FY value instead.
        ObjCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ObjCommand.ExecuteNonQuery()
        ' The grid is cleared only after the delete query succeeds. An error jumps to the handler
        ' first and leaves the grid as it was.
        ClearSpread(sprNotes_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesSubClassificationIncomeExpense_btnDelete_Click")
        Resume Exit_Handler
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Double-clicks on the label column are ignored. Only value cells load spreadsheet data.
        If e.Column = 0 Then Exit Sub
        Call LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' Only PeachPuff cells are mirrored into the note text box. For any other cell the box
        ' stays empty.
        If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' A row index of -1 is skipped before the Tag lookup.
        If e.Row = -1 Then Exit Sub
        blnDataChange = True
        Dim strElement As String = ""
        ' Reads the raw element saved in the Tag during Load. The rule and definition boxes are
        ' refreshed only when that element is not blank.
        strElement = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim()
        If strElement <> "" Then
            txtRule.Text = LoadRule(strElement, False, "SubclassificationAndNotesOnIncomeAndExpenses")
            txtDefination.Text = LoadLabelDefination(strElement, False)
        End If
        txtNotetext.Text = ""
        If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim intAns As Integer = MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel)
        If intAns = vbCancel Then Exit Sub
        ' Copies the text box back only when the active cell is a PeachPuff note cell. For any
        ' other cell, OK does nothing.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        Call PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteCol = sprNotes_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim()
            ' Column 1 is labelled with the current year and column 2 with the previous year. Any
            ' other column keeps the last year label shown.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells open the disclosure window. Its title always uses the previous
        ' year, whichever column is active.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
            frmDisclosure.rtxtDisclosure.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Writes to the cell that was active when the footnote panel was opened.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Empties the stored cell's note rather than the active one, and still marks the data as
        ' changed.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' After an earlier validation run, the active row of the validation grid holds a row
        ' number in column 4. That row's label cell is tinted with RGB 192, 192, 255 before the
        ' validation form is closed and rebuilt.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' Validation is rerun over this grid each time, and the validation form is then reopened
        ' on top.
        Call ValidatePLSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
