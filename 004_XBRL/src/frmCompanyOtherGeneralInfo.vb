' Shows a FarPoint sheet of company general-information elements, with element names in column 0
' and values in columns 1 and 2, stored in the CompanyOtherGeneralInfo table by company, FY and
' report type. On load, each name cell keeps its raw text in Tag and then gets a display label,
' with mandatory and searched elements marked, before saved values are loaded through shared
' helpers. Cell edits, footnote changes and note-text assignments set blnDataChange. A successful
' save clears it, and closing checks it to offer a save. PeachPuff value cells are mirrored into
' txtNotetext for editing and written back by the refresh button.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Public Class frmCompanyOtherGeneralInfo
    ''' <summary>
    ''' Dirty flag. It is set by cell edits, footnote OK/Clear and refresh assignment, cleared only
    ''' after a successful save, and read when the form closes.
    ''' </summary>
    Private blnDataChange As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        ' The outcome is read from the shared blnSaved flag after this helper returns, not from a
        ' return value.
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "CompanyOtherGeneralInfo")
        ' The flag is cleared only on success, so a failed save still triggers the save prompt on
        ' close.
        If blnSaved = True Then blnDataChange = False
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        ' Errors are logged and swallowed with no message box, and blnDataChange keeps its value.
        LogError(Err.Description, "frmCompanyOtherGeneralInfo_ btnSave_Click")
        Resume ExitHandler
    End Sub
    Private Sub LoadCompanyOtherGeneralInfo()
        On Error GoTo ErrHandler
        LoadVerticleSpreadDetails(sprNotes_Sheet1, "CompanyOtherGeneralInfo")
        ' lblFillFrom's visibility follows the shared blnLoadFromSave flag as it stands after the
        ' load helper runs.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCompanyOtherGeneralInfo _ LoadCompanyOtherGeneralInfo")
        Resume ExitHandler
    End Sub

    Private Sub frmCompanyOtherGeneralInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is never cancelled here, whatever the answer or save result. deleteFormStatus
        ' runs on every close.
        If blnDataChange = True Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCompanyOtherGeneralInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblScheduleName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Dim strElementName As String
        Dim i, j As Integer
        Dim strSpaces As String = ""
        Dim FocusRow As Integer = -1
        ' Leading spaces in the name cell carry indentation. For "  Revenue" the loop builds
        ' strSpaces of two spaces and stops at the first non-space character. That prefix and the
        ' trimmed name go to GetLabel.
        For i = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strSpaces = ""
            strElementName = sprNotes_Sheet1.Cells(i, 0).Text
            For j = 0 To strElementName.Length - 1
                If strElementName.Substring(j, 1) = " " Then
                    strSpaces = strSpaces & " "
                Else
                    Exit For
                End If
            Next
            ' The raw name must be saved in Tag before Text is replaced, because the footnote and
            ' EnterCell handlers read the element name from Tag.Trim.
            sprNotes_Sheet1.Cells(i, 0).Tag = strElementName
            ' If several rows match the searched element, all are highlighted but FocusRow ends on
            ' the last one.
            If strSearchedElement = strElementName.Trim Then
                sprNotes_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                FocusRow = i
            End If
            sprNotes_Sheet1.Cells(i, 0).Text = GetLabel(strElementName.Trim, strSpaces, False)
            ' The mandatory check uses the trimmed name. The suffix is appended after the label is
            ' set, so it follows the GetLabel text.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(i, 0).Text = sprNotes_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblScheduleName.Text = lblScheduleName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblScheduleName.Text = lblScheduleName.Text & " ( Consolidated )"
        End If
        ' Saved values are loaded only after labels and Tags are in place. The searched row is
        ' then focused on its first value column.
        LoadCompanyOtherGeneralInfo()
        If FocusRow <> -1 Then
            sprNotes_Sheet1.SetActiveCell(FocusRow, 1)
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCompanyOtherGeneralInfo_Load")
        Resume ExitHandler
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to value columns. Column 1 shows the current FY and column 2 the
        ' previous year, and any other column leaves the FY label unchanged.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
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
        ' The note is written to whichever cell is active when OK is clicked.
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        If MsgBox("Do you want to delete All Data saved in the " & lblScheduleName.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when closed or broken, so an open one is
            ' reused.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [CompanyOtherGeneralInfo] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmdtemp As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdtemp.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' A Nothing FY is sent as an empty string, because AddWithValue with Nothing would
            ' leave the parameter without a value.
            cmdtemp.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdtemp.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdtemp.ExecuteNonQuery()
            ' Clearing starts at column 1 and spans ColumnCount - 1 columns, so the labels in
            ' column 0 stay. With three columns, columns 1 and 2 are cleared across every row.
            ' blnDataChange is not changed here.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount - 1, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCompanyOtherGeneralInfo - btnDelete_Click")
        Resume ExitHandler
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Double-clicking a value cell passes its row and column to LoadExcelData, and name cells
        ' are ignored.
        If e.Column <> 0 Then
            LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        ' The note box is blanked first, so it shows text only while the edited cell is a
        ' PeachPuff value cell in column 1 or 2.
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprNotes_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' A row of -1 means no real row, so Tag is not read.
        If e.Row = -1 Then Exit Sub
        Dim str As String = ""
        str = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
        ' Rule and definition are looked up by the raw element name under the fixed section name.
        ' An empty name leaves the previous rule and definition text shown.
        If str <> "" Then
            txtRule.Text = LoadRule(str, False, "DisclosureOfGeneralInformationAboutCompany")
            txtDefination.Text = LoadLabelDefination(str, False)
        End If
        txtNotetext.Text = ""
        ' This matches the EditChange logic but uses the active cell rather than the event's
        ' column.
        Select Case sprNotes_Sheet1.ActiveColumnIndex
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
    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim CurrRow As Integer
        Dim CurrCol As Integer
        CurrRow = sprNotes_Sheet1.ActiveRowIndex
        CurrCol = sprNotes_Sheet1.ActiveColumnIndex
        ' Delete or Escape clears the active cell only when it is selected and not locked. Locked
        ' cells keep their text.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprNotes_Sheet1.IsSelected(CurrRow, CurrCol) And Not (sprNotes_Sheet1.Cells(CurrRow, CurrCol).Locked) Then
                sprNotes_Sheet1.Cells(CurrRow, CurrCol).ResetText()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancel aborts. Otherwise txtNotetext is copied back only into a PeachPuff active cell, and
    ''' only then is the form marked changed.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub
End Class
