' Shows a spreadsheet of real estate disclosure elements as an MDI child. It turns the element
' names in column 0 into labels, loads and saves values in the
' NotesDisclosurespertainingtorealestateFY12 table, and lets the user delete, print, add footnotes
' and edit note text. On load it highlights the searched and mandatory rows and, through the form
' status calls, locks saving and deleting when the form is already open elsewhere; closing offers
' to save and clears that status. A cell's background color decides what it does: PeachPuff cells
' take note text and LightCyan cells hold RTF disclosures. Edits and footnote actions set
' blnDataChange, which drives the save prompt on close, and intFootNoteRow/intFootNoteColumn carry
' the footnote target from the menu to the footnote buttons.
Imports System.Data.SqlClient

Partial Public Class frmNotesDisclosurespertainingtorealestate
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any runtime error jumps to Err_Handler, which logs it and exits, so no result message is
        ' shown.
        On Error GoTo Err_Handler

        DRALETIX.SaveVerticleSpreadDetails(sprNotesDisclosurespertainingtorealestate_Sheet1, "NotesDisclosurespertainingtorealestateFY12")

        ' blnSaved is read right after the save call to choose which message the user sees.
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Ext:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNoteFinancialInstrument_ btnSave_Click")

        Resume Ext
    End Sub

    Private Sub frmNotesDisclosurespertainingtorealestate_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when something was edited and Save is enabled, so a form locked
        ' because it is open elsewhere never offers to save.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The closing event args are passed on as plain EventArgs, and the form still
                ' closes whatever the answer.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, including the locked case, so the form's open status is cleared
        ' each time the form goes away.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub
    Private Sub frmNotesDisclosurespertainingtorealestate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An error at any step, such as CByte overflowing on a color component outside 0 to 255,
        ' skips every remaining step, including the form status check.
        On Error GoTo Err_Handler

        lblDisclosurePertainingToRealEstate.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        frmMainForm.pnlMain.Visible = True

        Me.BackColor = System.Drawing.Color.FromArgb(CByte(DRALETIX.intRed), CByte(DRALETIX.intGreen), CByte(DRALETIX.intBlue))
        sprNotesDisclosurespertainingtorealestate_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CByte(DRALETIX.intRed), CByte(DRALETIX.intGreen), CByte(DRALETIX.intBlue))
        DRALETIX.LockFormulaFields(sprNotesDisclosurespertainingtorealestate, 1, 2)
        '**Populate The Label

        Dim strElement As String
        Dim strLabel As String
        Dim i, j As Integer
        Dim RowNum As Integer
        Dim strLabelSpace As String = ""
        RowNum = -1
        ' Column 0 must still hold raw element names here, because this loop replaces each one
        ' with its label.
        For i = 0 To sprNotesDisclosurespertainingtorealestate_Sheet1.NonEmptyRowCount - 1
            strLabelSpace = ""
            strElement = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).Text
            ' Counts leading spaces so indentation survives relabeling; for "  Land",
            ' strLabelSpace becomes two spaces and is passed to GetLabel.
            For j = 0 To strElement.Length - 1
                If strElement.Substring(j, 1) = " " Then
                    strLabelSpace = strLabelSpace + " "
                Else
                    Exit For
                End If
            Next
            ' Keeps the raw element name in Tag, because Text is overwritten below; the footnote
            ' and edit handlers read Tag and trim it to get the element back.
            sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).Tag = strElement
            ' If several rows match the searched element, each is colored yellow but RowNum keeps
            ' the last one.
            If strSearchedElement = strElement.Trim Then
                sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                RowNum = i
            End If
            sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).Text = DRALETIX.GetLabel(strElement.Trim, strLabelSpace, False)
            ' A row whose trimmed element name has a row in dtMandatory gets a Mandatory suffix
            ' and blue text.
            If dtMandatory.Select("ElementName ='" & strElement.Trim & "'").Length > 0 Then
                sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).Text = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next

        ' Values are loaded only after the labels are written, so the loop above always sees the
        ' element names.
        DRALETIX.LoadVerticleSpreadDetails(sprNotesDisclosurespertainingtorealestate_Sheet1, "NotesDisclosurespertainingtorealestateFY12")
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' -1 means nothing matched; otherwise focus moves to column 1 of the matched row.
        If RowNum <> -1 Then
            sprNotesDisclosurespertainingtorealestate_Sheet1.SetActiveCell(RowNum, 1)
        End If
        ' When the form status is already set, this copy becomes read-only: Save and Delete are
        ' disabled and the status line names the other computer.
        If DRALETIX.GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & DRALETIX.UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
Ext:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesDisclosurespertainingtorealestate_Load")
        Resume Ext
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        ' Any answer other than Yes cancels, so nothing is deleted.
        If MsgBox("Do you want to delete All Data saved in the " + lblDisclosurePertainingToRealEstate.Text + "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' The shared connection is replaced with a new one only when it is Closed or Broken; an
        ' open connection is reused.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)

            DRALETIX.cnDraleTix.Open()

        End If

        ' Removes only the rows for the current company, financial year and report type, all
        ' passed as parameters.
        DRALETIX.StrSql = "Delete From [NotesDisclosurespertainingtorealestateFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        Dim cmdTemp As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdTemp.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmdTemp.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        cmdTemp.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmdTemp.ExecuteNonQuery()

        ' The sheet is cleared and the fill-from label hidden only after the delete succeeds; an
        ' error skips both.
        DRALETIX.ClearSpread(sprNotesDisclosurespertainingtorealestate_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False

Ext:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesDisclosurespertainingtorealestate - btnDelete_Click")
        Resume Ext
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprNotesDisclosurespertainingtorealestate, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Cancel aborts; OK goes on to the color check.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub

        End If
        ' Only PeachPuff cells take note text, the same cells whose text EditChange copies into
        ' txtNotetext.
        If sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex, sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex).BackColor <> Color.PeachPuff Then
            Exit Sub
        End If
        sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex, sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        blnDataChange = True
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Uses the cell stored when the footnote menu was opened, not the current active cell.
        sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the panel without touching the note or blnDataChange.
        grpFootNote.Visible = False
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing the note counts as a change, so closing will offer to save.
        sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds labels, so no footnote can be attached there.
        If sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        intFootNoteRow = sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex
        intFootNoteColumn = sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex, 0).Tag.trim
        ' Column 1 is the current year and column 2 the previous year; any other column leaves the
        ' year label as it was.
        If sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = DRALETIX.strPreviousYear
        End If
        txtFootNote.Text = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex, sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex).Note
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells hold disclosure RTF; for any other cell the menu item does nothing.
        If sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex, sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex).BackColor <> Color.LightCyan Then
            Exit Sub
        End If
        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        ' Column 1 uses the current year in the title; every other column uses the previous year.
        frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " + If(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex = 1, DRALETIX.strFY, DRALETIX.strPreviousYear)
        ' The cell value is loaded as RTF, so it must be valid RTF text.
        frmDisclosure.rtxtDisclosure.Rtf = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveRowIndex, sprNotesDisclosurespertainingtorealestate_Sheet1.ActiveColumnIndex).Value
    End Sub

    Private Sub sprNotesDisclosurespertainingtorealestate_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotesDisclosurespertainingtorealestate.CellDoubleClick
        ' Double-clicking a label cell does nothing; other cells pass their row and column to
        ' LoadExcelData.
        If e.Column = 0 Then
            Exit Sub
        End If
        XBRLCostAudit.LoadExcelData(sprNotesDisclosurespertainingtorealestate_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprNotesDisclosurespertainingtorealestate_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotesDisclosurespertainingtorealestate.EditChange
        Dim strElement As String
        ' Any edit marks the form as changed, even when the rule and definition are not refreshed.
        blnDataChange = True
        strElement = ""
        strElement = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(e.Row, 0).Tag.Trim
        ' Rows without an element in Tag skip the rule and definition lookup.
        If strElement <> "" Then
            txtRule.Text = LoadRule(strElement, False, "")
            txtDefination.Text = LoadLabelDefination(strElement, False)
        End If
        txtNotetext.Text = ""
        ' Copies a PeachPuff cell's text into txtNotetext so it can be edited there and written
        ' back with the refresh button; other cells leave the box empty.
        If sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(e.Row, e.Column).Text

        End If
    End Sub


End Class
