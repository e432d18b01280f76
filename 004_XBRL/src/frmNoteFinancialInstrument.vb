' Edits, saves, deletes and prints one company's financial instruments note for a financial year
' in a single spreadsheet. Column 0 of the sheet holds element names and the later columns hold
' values. On load, each column 0 cell keeps its raw element name in Tag and shows a display label,
' and then saved values are loaded into the sheet. Entering or editing a cell shows that element's
' rule and definition, and PeachPuff, LightCyan and footnote cells are edited through side panels.
' The blnDataChange flag is set by edits and cleared by a successful save, and it drives the
' prompt on closing; a form status record is set on load and removed on closing, and while it is
' already set, save and delete are disabled.
Imports System.Data.SqlClient
Public Class frmNoteFinancialInstrument

    ''' <summary>
    ''' True once the user edits a cell, footnote or note text. Reset only after a successful save,
    ''' and read by the closing handler to decide whether to prompt.
    ''' </summary>
    Private blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell the footnote panel was opened for. They are captured when the
    ''' panel opens, so OK and Clear act on that cell even if the active cell moves meanwhile.
    ''' </summary>
    Private intFootNoteRow As Integer
    Private intFootNoteCol As Integer

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The sheet is written to the NotesFinancialinstrumentsFY12 table, and the outcome is read
        ' from the shared blnSaved flag right after. On failure blnDataChange stays True, which
        ' the closing handler relies on to keep the form open.
        DRALETIX.SaveVerticleSpreadDetails(sprFinancialinstruments_Sheet1, "NotesFinancialinstrumentsFY12")
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:
        Exit Sub
' On error the failure is reported to the user and logged.
L1:
        MsgBox("Data Not Saved" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
        LogError(Err.Description, "frmNoteFinancialInstrument_ btnSave_Click")
        Resume L0
    End Sub

    Private Sub frmNoteFinancialInstrument_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The prompt appears only when there are unsaved edits and saving is enabled; a form
        ' opened with save disabled closes without asking.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The form stays open when the save fails, so the edits are kept.
                btnSave_Click(sender, e)
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Removes the status record set in Load. It is not reached when closing is cancelled, so
        ' the record stays while the form is open.
        deleteFormStatus((Me.Name))
    End Sub

    Private Sub frmNoteFinancialInstrument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblFinancialInstrument.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        frmMainForm.pnlMain.Visible = True
        ' The form and the sheet's gray area take the shared RGB colour values.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprFinancialinstruments_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Dim intRow As Integer
        Dim intChar As Integer
        Dim strText As String
        Dim strSpace As String = ""
        Dim intFindRow As Integer = -1
        ' For each used row, the leading spaces of the column 0 text are counted to keep its
        ' indentation. For example, "  Assets" gives a two-space prefix, and the label for
        ' "Assets" is built with that prefix.
        For intRow = 0 To sprFinancialinstruments_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strText = sprFinancialinstruments_Sheet1.Cells(intRow, 0).Text

            For intChar = 0 To strText.Length - 1
                If strText.Substring(intChar, 1) <> " " Then
                    Exit For
                End If
                strSpace = strSpace & " "
            Next

            ' Tag keeps the raw text because Text is overwritten with the label below. The other
            ' handlers read the element name back from Tag.Trim.
            sprFinancialinstruments_Sheet1.Cells(intRow, 0).Tag = strText
            ' A row whose trimmed name equals the searched element is highlighted. With several
            ' matches, the last one is the row remembered.
            If strSearchedElement = strText.Trim Then
                sprFinancialinstruments_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intFindRow = intRow
            End If
            sprFinancialinstruments_Sheet1.Cells(intRow, 0).Text = GetLabel(strText.Trim, strSpace, False)
            ' Elements listed in dtMandatory under ElementName get a "(Mandatory)" suffix and blue
            ' text.
            If dtMandatory.Select("ElementName ='" & strText.Trim & "'").Length > 0 Then
                sprFinancialinstruments_Sheet1.Cells(intRow, 0).Text = sprFinancialinstruments_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprFinancialinstruments_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next intRow

        ' Saved values are loaded only after the labels in column 0 have been built.
        DRALETIX.LoadVerticleSpreadDetails(sprFinancialinstruments_Sheet1, "NotesFinancialinstrumentsFY12")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        ' Moves to the value column of the searched row; -1 means no row matched.
        If intFindRow <> -1 Then
            sprFinancialinstruments_Sheet1.SetActiveCell(intFindRow, 1)
        End If
        ' If a status is already recorded for this form name, save and delete are disabled, which
        ' also suppresses the save prompt on closing. Otherwise this form registers itself.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNoteFinancialInstrument_Load")
        Resume L0

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblFinancialInstrument.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' The shared connection is replaced with a new open one when it is closed or broken.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        strSql = "Delete From [NotesFinancialinstrumentsFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdCompany As New SqlCommand(strSql, cnDraleTix)
        cmdCompany.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' A null FY is sent as an empty string.
        cmdCompany.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdCompany.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdCompany.ExecuteNonQuery()
        ' Clears every row from column 1 onward, so the column 0 labels stay in place.
        sprFinancialinstruments_Sheet1.ClearRange(0, 1, sprFinancialinstruments_Sheet1.RowCount, sprFinancialinstruments_Sheet1.ColumnCount, True)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNoteFinancialInstrument - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprFinancialinstruments, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprFinancialinstruments_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprFinancialinstruments.CellDoubleClick
        ' Double-clicking a value cell passes that cell to XBRLCostAudit.LoadExcelData. The label
        ' column 0 is excluded.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprFinancialinstruments_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprFinancialinstruments_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinancialinstruments.EditChange

        blnDataChange = True

        Dim strElementName As String = ""

        ' Any edit marks the form changed before the rule and definition are refreshed. Here
        ' LoadRule gets an empty third argument, while EnterCell passes "FinancialInstruments".
        strElementName = sprFinancialinstruments_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            Me.txtRule.Text = LoadRule(strElementName, False, "")
            Me.txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If
        Me.txtNotetext.Text = ""
        ' Text of a PeachPuff cell is copied into the note box for editing, and btnRefresh writes
        ' it back. For any other cell the box is left empty.
        If sprFinancialinstruments_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            Me.txtNotetext.Text = ""
            Me.txtNotetext.Text = sprFinancialinstruments_Sheet1.Cells(e.Row, e.Column).Text
        End If

    End Sub

    Private Sub sprFinancialinstruments_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprFinancialinstruments.EnterCell
        ' A row index of -1 is skipped, so the cell lookups below run only for real rows.
        If e.Row <> -1 Then
            Dim strElementName As String = ""

            strElementName = sprFinancialinstruments_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElementName <> "" Then
                Me.txtRule.Text = LoadRule(strElementName, False, "FinancialInstruments")
                Me.txtDefination.Text = LoadLabelDefination(strElementName, False)
            End If
            Me.txtNotetext.Text = ""
            If sprFinancialinstruments_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                Me.txtNotetext.Text = ""
                Me.txtNotetext.Text = sprFinancialinstruments_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to value columns. Column 1 shows the year strFY and column 2 shows
        ' strPreviousYear; any other column leaves the year label as it was.
        If sprFinancialinstruments_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            intFootNoteRow = sprFinancialinstruments_Sheet1.ActiveRowIndex
            intFootNoteCol = sprFinancialinstruments_Sheet1.ActiveColumnIndex
            lblElementName.Text = sprFinancialinstruments_Sheet1.Cells(sprFinancialinstruments_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprFinancialinstruments_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY

            ElseIf sprFinancialinstruments_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The cell's existing note is preloaded so it can be edited rather than retyped.
            txtFootNote.Text = sprFinancialinstruments_Sheet1.Cells(sprFinancialinstruments_Sheet1.ActiveRowIndex, sprFinancialinstruments_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells are handled: their value is loaded as RTF into the disclosure
        ' window. Other cells do nothing.
        If sprFinancialinstruments_Sheet1.Cells(sprFinancialinstruments_Sheet1.ActiveRowIndex, sprFinancialinstruments_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprFinancialinstruments_Sheet1.Cells(sprFinancialinstruments_Sheet1.ActiveRowIndex, sprFinancialinstruments_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote goes to the cell the footnote box was opened for.
        sprFinancialinstruments_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Removes the note from the remembered cell and marks the form changed so the removal gets
        ' saved.
        sprFinancialinstruments_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hides the panel without touching the note or the change flag.
        grpFootNote.Visible = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        ' Writes back only if the active cell at click time is PeachPuff. That cell may differ
        ' from the one whose text was loaded into the box if the user moved meanwhile.
        If sprFinancialinstruments_Sheet1.Cells(sprFinancialinstruments_Sheet1.ActiveRowIndex, sprFinancialinstruments_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprFinancialinstruments_Sheet1.Cells(sprFinancialinstruments_Sheet1.ActiveRowIndex, sprFinancialinstruments_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click

        If blnValidateData Then
            ' While validation is active, the row number in column 4 of the selected validation
            ' row picks which row of ActiveSheet gets column 0 tinted with RGB 192,192,255.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        ' The validation window is closed before ValidateOtherSheet runs on this sheet and is
        ' shown again afterwards.
        frmValidation.Close()
        ValidateOtherSheet(sprFinancialinstruments_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

End Class
