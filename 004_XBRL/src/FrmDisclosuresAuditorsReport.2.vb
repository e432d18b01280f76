' Edits the auditors' report disclosure for one company, financial year and report type in a main
' FarPoint grid, with two pop-up panels holding detail grids on auditors and on auditors'
' opinions. Load labels each element row, flags mandatory ones, highlights a searched element and
' fills saved values. It then records the form as open, or makes this copy read-only if it is
' already open. Clicking the buttons in rows 5 and 8 of the main grid picks a year into the shared
' DiscloserFY, which the panel load and save handlers then use. Saves, loads and deletes go
' through shared helpers and the cnDraleTix connection, keyed by intCompanyID, strFY and
' intNatureOfReport.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win


Partial Public Class FrmDisclosuresAuditorsReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting frmMainForm as MDI parent makes the form open inside the main window; the assignment
    ''' comes after InitializeComponent so the designer's setup is done first.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.MdiParent = frmMainForm
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Buttons in the main grid open a detail panel: row 5 opens the auditor-opinion panel and row
    ''' 8 the auditor-details panel, while column 1 picks the current year strFY and column 2
    ''' strPreviousYear. For example, the row 5, column 2 button sets DiscloserFY to strPreviousYear
    ''' and loads the opinion grid for that year. Clicks in other rows do nothing.
    ''' </summary>
    Private Sub SprDisclosuresAuditorReport_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDisclosure.ButtonClicked
        Dim objspread As New FarPoint.Win.Spread.FpSpread
        Select Case e.Row
            Case 5  'Copy Details Regarding Auditors Opinion Details
                objspread = sprAuditorOpinion
                ' Any column other than 1 or 2 leaves DiscloserFY at its earlier value.
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                ' A click while the panel is already open stops here and leaves the loaded grid as
                ' it is, though the year has already been written to DiscloserFY.
                If PanelAuditorOpinion.Visible = True Then Exit Sub
                PanelAuditorOpinion.Visible = True
                PanelAuditorOpinion.Location = New Point(3, 30)
                PanelAuditorOpinion.Size = New Point(1009, 608)
                sprAuditorOpinion.Width = PanelAuditorOpinion.Width - 40
                PanelAuditorOpinion.BringToFront()
                lblFY1.Text = DiscloserFY
                ' The grid is cleared before the chosen year's rows are loaded from
                ' DetailsAuditorOpinionFY12.
                ClearSpread(objspread.ActiveSheet, 0)
                LoadHorizontalSpreadDetails2(sprAuditorOpinion_Sheet1, DiscloserFY, "DetailsAuditorOpinionFY12", 0)

            Case 8  'Details Regarding Auditors
                objspread = SprDetailsAuditor
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                ' Same guard as the opinion panel: a click while the panel is open stops here
                ' after DiscloserFY has been set.
                If PanelAuditor.Visible = True Then Exit Sub
                PanelAuditor.Visible = True
                PanelAuditor.Location = New Point(3, 30)
                PanelAuditor.Size = New Point(1009, 608)
                PanelAuditor.BringToFront()
                SprDetailsAuditor.Width = PanelAuditor.Width - 40
                lblFY.Text = DiscloserFY
                ClearSpread1(objspread.ActiveSheet)
                LoadHorizontalSpreadDetails(SprDetailsAuditor_Sheet1, DiscloserFY, "DetailsAuditorFY12")
        End Select
    End Sub

    ''' <summary>
    ''' Blanks the text of every cell from the top-left corner up to NonEmptyRowCount rows and
    ''' NonEmptyColumnCount columns; cell types, colours and row count stay as they are. With no
    ''' non-empty cells both loops run zero times.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intRowIndex As Integer
        Dim intColIndex As Integer
        For intRowIndex = 0 To Spread.NonEmptyRowCount - 1
            For intColIndex = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(intRowIndex, intColIndex).Text = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Saves the main grid into [DisclosuresAuditorsReport] and reads blnSaved right after the call
    ''' to choose the message; only a successful save clears blnDataChange, so the close prompt
    ''' still appears after a failed save.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrorHandler
        SaveVerticleSpreadDetails(sprDisclosure_Sheet1, "[DisclosuresAuditorsReport]")
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitHandler:
        Exit Sub

' Errors are logged and swallowed: no message box is shown and blnDataChange is left unchanged.
ErrorHandler:
        LogError(Err.Description, "frmDisclosureAuditorReport_btnSave_Click")
        Resume ExitHandler

    End Sub

    ''' <summary>
    ''' Unsaved changes prompt only when saving is enabled, so a read-only copy never offers to
    ''' save. Answering Yes calls the save handler directly; in every case the form's open status is
    ''' removed afterwards.
    ''' </summary>
    Private Sub FrmDisclosuresAuditorsReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle)) = MsgBoxResult.Yes Then btnSave_Click(sender, e)
        End If
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Sets up the main grid in a fixed order: lock formula fields, relabel each element row, load
    ''' saved values, restore the searched cell, and last decide whether this copy may save.
    ''' </summary>
    Private Sub FrmDisclosuresAuditorsReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo ErrorHandler
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprAuditorOpinion_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        SprDetailsAuditor_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprDisclosure_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))

        lblAuditorsReport.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Dim intRowIndex, intColIndex As Integer
        Dim strElementName As String
        Dim strLabel As String = ""
        LockFormulaFields(sprDisclosure, 1, -1)
        ' -1 means the searched row has not been found
        Dim intSearchedRowIndex As Integer = -1
        ' Column 0 arrives holding the raw element name, with leading spaces giving its indent;
        ' the name is kept in the cell's Tag, which EnterCell and the footnote menu read later,
        ' and the visible text is replaced by its label.
        For intRowIndex = 0 To sprDisclosure_Sheet1.NonEmptyRowCount - 1
            strLabel = ""
            strElementName = sprDisclosure_Sheet1.Cells(intRowIndex, 0).Text
            ' Counts leading spaces into strLabel: for "   Revenue" the loop adds three spaces and
            ' stops at "R", so GetLabel gets the trimmed name "Revenue" and an indent of "   ".
            For intColIndex = 0 To strElementName.Length - 1
                If strElementName.Substring(intColIndex, 1) = " " Then strLabel = strLabel & " " Else Exit For
            Next
            sprDisclosure_Sheet1.Cells(intRowIndex, 0).Tag = strElementName
            ' strSearchedElement is compared with the trimmed name; a match turns the label yellow
            ' and remembers the row, and if several rows match, the last one wins.
            If strSearchedElement = strElementName.Trim Then
                sprDisclosure_Sheet1.Cells(intRowIndex, 0).BackColor = Color.Yellow
                intSearchedRowIndex = intRowIndex
            End If
            sprDisclosure_Sheet1.Cells(intRowIndex, 0).Text = GetLabel(strElementName.Trim, strLabel, False)
            ' Elements listed in dtMandatory get " -  (Mandatory)" appended and blue text.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprDisclosure_Sheet1.Cells(intRowIndex, 0).Text = sprDisclosure_Sheet1.Cells(intRowIndex, 0).Text & " - " & " (Mandatory)"
                sprDisclosure_Sheet1.Cells(intRowIndex, 0).ForeColor = System.Drawing.Color.Blue
            End If
        Next
        ' The caption gets a suffix only for Standalone or Consolidated; any other
        ' intNatureOfReport leaves it unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " " & "( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " " & "( Consolidated )"
        End If
        LoadDisclosuresAuditorsReport()
        ' Puts the cursor on the value column of the searched row, after the load so the loaded
        ' values are already in place.
        If intSearchedRowIndex <> -1 Then sprDisclosure_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        ' If GetFormStatus reports the form as already open, this copy becomes read-only: Save and
        ' Delete are disabled and the status label names UserCompName. Otherwise the form
        ' registers itself with setFormStatus, which FormClosing undoes through deleteFormStatus.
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
        LogError(Err.Description, "FrmDisclosuresAuditorsReport_Load")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Clears columns 1 onward of the used rows, keeping the label column, then loads saved values
    ''' from [DisclosuresAuditorsReport]; lblFillFrom is shown only when blnLoadFromSave is set
    ''' after the load.
    ''' </summary>
    Private Sub LoadDisclosuresAuditorsReport()
        On Error GoTo ErrorHandler
        sprDisclosure_Sheet1.ClearRange(0, 1, sprDisclosure_Sheet1.NonEmptyRowCount - 1, sprDisclosure_Sheet1.ColumnCount - 1, True)
        LoadVerticleSpreadDetails(sprDisclosure_Sheet1, "[DisclosuresAuditorsReport]")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError(Err.Description, "LoadDisclosuresAuditorsReport")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Saves the auditor-details grid to DetailsAuditorFY12 for the year held in DiscloserFY.
    ''' Unlike the main save, this handler has no error trap and does not touch blnDataChange.
    ''' </summary>
    Private Sub BtnDetailSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetailSave.Click
        SaveHoriZontalSpreadDetailsWithHeader(SprDetailsAuditor_Sheet1, DiscloserFY, "DetailsAuditorFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Reloads the auditor-details grid for DiscloserFY; errors are logged rather than shown.
    ''' </summary>
    Private Sub LoadDetailsRegardingAuditors()
        On Error GoTo ErrorHandler
        LoadHorizontalSpreadDetails(SprDetailsAuditor_Sheet1, DiscloserFY, "DetailsAuditorFY12")
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError(Err.Description, "FrmDisclosuresAuditorsReport _ LoadDetailsRegardingAuditors")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell adds a row, so the details grid grows as the user keeps
    ''' entering auditors.
    ''' </summary>
    Private Sub SprDetailsAuditor_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles SprDetailsAuditor.Advance
        If e.AdvanceNext Then
            SprDetailsAuditor_Sheet1.RowCount = SprDetailsAuditor_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Row -1 means no row is entered, so the handler returns before reading cells. The rule and
    ''' definition boxes are filled from the element name that Load stored in the Tag.
    ''' </summary>
    Private Sub sprDisclosure_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprDisclosure.EnterCell
        If e.Row = -1 Then Exit Sub
        Dim strElementName As String = ""
        strElementName = sprDisclosure_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, False, "AuditorsReport")
            txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If

        ' Only PeachPuff cells are edited through txtNotetext; for any other cell the box is left
        ' empty, and btnRefresh writes the box back only to PeachPuff cells.
        txtNotetext.Text = ""
        If sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).BackColor = System.Drawing.Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Text
        End If

    End Sub

    ''' <summary>
    ''' Prints the main grid with a title made from the form caption and strFY.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprDisclosure, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Column 0 holds labels, so no footnote is offered there. The element name comes from the
    ''' row's Tag, and the cell's existing note fills the text box for editing.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprDisclosure_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, 0).Tag.trim
        ' Only value column 1 sets the year label; for other columns lblFootNoteFY keeps its
        ' earlier text.
        If sprDisclosure_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        End If
        txtFootNote.Text = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Note
    End Sub

    ''' <summary>
    ''' Writes the note to whichever cell is active when OK is pressed.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only rich-text cells are shown; their Value is handed to the viewer as RTF.
        If TypeOf sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).CellType Is RichTextCellType Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.rtxtDisclosure.Rtf = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, removes every saved row for this company, strFY and report type from the main
    ''' table and both detail tables, then empties all three grids. The detail deletes filter on FY
    ''' and not on YearDetail, so detail rows for both years stored under strFY are removed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrorHandler
        Dim cmdTemp As SqlClient.SqlCommand
        If MsgBox("Do you want to delete All Data saved in the form?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle)) <> MsgBoxResult.Yes Then Exit Sub
        ' A closed or broken shared connection is replaced by a new one opened from
        ' strRegConnectionString before any command runs.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString) : cnDraleTix.Open()

        ' FY goes in as a parameter, with Nothing sent as an empty string; company and report type
        ' are written into the SQL text as numbers.
        StrSql = "Delete From [DisclosuresAuditorsReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdTemp = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdTemp.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTemp.ExecuteNonQuery()

        StrSql = "Delete From DetailsAuditorFY12 Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdTemp = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdTemp.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTemp.ExecuteNonQuery()

        StrSql = "Delete From DetailsAuditorOpinionFY12 Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdTemp = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdTemp.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTemp.ExecuteNonQuery()

        ' The grids are cleared only after all three deletes succeed; an error in any delete jumps
        ' to the handler and leaves the grids as they were.
        sprDisclosure_Sheet1.ClearRange(0, 1, sprDisclosure_Sheet1.NonEmptyRowCount, sprDisclosure_Sheet1.ColumnCount - 1, True)
        ClearSpread(SprDetailsAuditor_Sheet1, 0)

        ClearSpread(sprAuditorOpinion_Sheet1, 0)


        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError(Err.Description, "FrmDisclosuresAuditorsReport - btnDelete_Click")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Delete or Escape resets the active cell only when it is selected and unlocked, so locked
    ''' cells keep their text.
    ''' </summary>
    Private Sub sprDisclosure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDisclosure.KeyDown
        Dim iActiveRow As Integer = sprDisclosure_Sheet1.ActiveRowIndex
        Dim iActiveColumn As Integer = sprDisclosure_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprDisclosure_Sheet1.IsSelected(iActiveRow, iActiveColumn) = True And Not sprDisclosure_Sheet1.Cells(iActiveRow, iActiveColumn).Locked Then
                sprDisclosure_Sheet1.Cells(iActiveRow, iActiveColumn).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the main grid: only a selected, unlocked active cell is reset.
    ''' </summary>
    Private Sub SprDetailsAuditor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SprDetailsAuditor.KeyDown
        Dim iActiveRow As Integer = SprDetailsAuditor_Sheet1.ActiveRowIndex
        Dim iActiveColumn As Integer = SprDetailsAuditor_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If SprDetailsAuditor_Sheet1.IsSelected(iActiveRow, iActiveColumn) = True And Not SprDetailsAuditor_Sheet1.Cells(iActiveRow, iActiveColumn).Locked Then
                SprDetailsAuditor_Sheet1.Cells(iActiveRow, iActiveColumn).ResetText()
            End If
        End If
    End Sub

    Private Sub SprDetailsAuditor_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsAuditor.CellClick

    End Sub

    ''' <summary>
    ''' Mirrors typing in column 1 into txtNotetext when that cell is PeachPuff, so the box follows
    ''' the edit as it happens.
    ''' </summary>
    Private Sub sprDisclosure_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDisclosure.EditChange
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprDisclosure_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprDisclosure_Sheet1.Cells(e.Row, 1).Text
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Writes txtNotetext back only into a PeachPuff active cell, and only then marks the form
    ''' changed; confirming on any other cell does nothing.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub


    ''' <summary>
    ''' Hiding the panel keeps its grid contents; they are cleared when a row 8 button opens it
    ''' again.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        PanelAuditor.Visible = False
    End Sub

    Private Sub btnCloseAuditorOpinion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseAuditorOpinion.Click
        PanelAuditorOpinion.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the saved auditor-opinion rows for this company, strFY, report type and the chosen
    ''' year DiscloserFY: it deletes them, then builds new rows and inserts them in one adapter
    ''' update.
    ''' </summary>
    Private Sub btnSaveAuditorOpinion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAuditorOpinion.Click
        On Error GoTo ErrorHandler
        Dim daTemp As SqlClient.SqlDataAdapter
        Dim dtTemp As New DataTable
        Dim dsTemp As New DataSet
        Dim drNew As DataRow
        Dim intRowIndex, intColIndex As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString) : cnDraleTix.Open()

        StrSql = "Delete From  DetailsAuditorOpinionFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdTemp As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdTemp.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
        cmdTemp.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTemp.ExecuteNonQuery()


        ' After the delete this select returns no rows; it supplies the table's columns and the
        ' select command from which the command builder makes the insert.
        StrSql = "Select * From DetailsAuditorOpinionFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        daTemp = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daTemp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
        daTemp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daTemp.Fill(dsTemp, "DetailsAuditorOpinionFY12")
        dtTemp = dsTemp.Tables("DetailsAuditorOpinionFY12")
        ' Each value column becomes one database row. Column 1 maps to the favourable, 2 to the
        ' unfavourable, 3 to the disclaimer and 4 to the not-applicable member; a column beyond 4
        ' gets no member name.
        For intColIndex = 1 To sprAuditorOpinion_Sheet1.ColumnCount - 1
            drNew = dtTemp.NewRow
            drNew("CompanyID") = intCompanyID
            drNew("FY") = strFY
            drNew("ReportType") = intNatureOfReport
            drNew("YearDetail") = DiscloserFY

            If intColIndex = 1 Then
                drNew("MemberName") = "AuditorsFavourableRemarkMember"
            ElseIf intColIndex = 2 Then
                drNew("MemberName") = "AuditorsUnfavourableRemarkMember"
            ElseIf intColIndex = 3 Then
                drNew("MemberName") = "AuditorsDisclaimerRemarkMember"
            ElseIf intColIndex = 4 Then
                drNew("MemberName") = "ClauseNotApplicableMember"
            End If

            ' Each grid row supplies one field, named by the Tag of its row header. A row whose
            ' column 1 has back colour E0,E0,E0 is skipped in every column, and a single cell with
            ' back colour C0,C0,FF is skipped, so those fields stay empty in the new row.
            For intRowIndex = 0 To sprAuditorOpinion_Sheet1.RowCount - 1
                If sprAuditorOpinion_Sheet1.Cells(intRowIndex, 1).BackColor <> Color.FromArgb(&HE0, &HE0, &HE0) Then
                    If sprAuditorOpinion_Sheet1.Cells(intRowIndex, intColIndex).BackColor <> Color.FromArgb(&HC0, &HC0, &HFF) Then
                        ' Rich-text cells store their Value so formatting is kept; other cells
                        ' store their display text.
                        If TypeOf sprAuditorOpinion_Sheet1.Cells(intRowIndex, intColIndex).CellType Is RichTextCellType Then
                            drNew(sprAuditorOpinion_Sheet1.RowHeader.Rows(intRowIndex).Tag.ToString.Trim) = sprAuditorOpinion_Sheet1.Cells(intRowIndex, intColIndex).Value
                        Else
                            drNew(sprAuditorOpinion_Sheet1.RowHeader.Rows(intRowIndex).Tag.ToString.Trim) = sprAuditorOpinion_Sheet1.Cells(intRowIndex, intColIndex).Text
                        End If
                    End If
                End If
            Next
            dtTemp.Rows.Add(drNew)
        Next
        ' The builder must be tied to daTemp before Update so that it can supply the insert
        ' command for the added rows.
        Dim cmdBuld As New SqlClient.SqlCommandBuilder
        cmdBuld = New SqlClient.SqlCommandBuilder(daTemp)
        daTemp.Update(dtTemp)
        MsgBox("Saved")


ExitHandler:
        Exit Sub
' Errors are logged only; if the delete has already run, the old rows stay deleted and "Saved" is
' not shown.
ErrorHandler:
        LogError(Err.Description, "frmDisclosureAuditorsReport_btnSaveAuditorOpinion_Click")
        Resume ExitHandler
    End Sub

End Class
