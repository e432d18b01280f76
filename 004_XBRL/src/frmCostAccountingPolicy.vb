''' <summary>
''' Shows a grid of cost accounting policy elements and lets the user load, save, delete, footnote
''' and validate their values in "[Cost - AccountingPolicy]" for the current company, financial year
''' and report type. Load rewrites column 0 as display labels but keeps each raw, indented element
''' name in the cell's Tag, which the footnote, rule and definition handlers later trim and read
''' back. blnDataChange is raised by edits, cell entry and footnote changes, and FormClosing reads
''' it to offer a save. When GetFormStatus reports the form as already open, the grid, Save and
''' Delete are disabled and only viewing remains.
''' </summary>
Public Class frmCostAccountingPolicy
    ''' <summary>
    ''' Raised by grid edits, by entering any cell and by footnote OK or Clear, so simply moving
    ''' through cells counts as a change; only btnSave_Click lowers it.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Row and column of the cell the footnote panel was opened for, captured at opening so OK and
    ''' Clear write to that cell even if the active cell moves while the panel is up.
    ''' </summary>
    Dim intFootNoteRow As Integer
    Dim intFootNoteCol As Integer
    ''' <summary>
    ''' Makes the form an MDI child of frmMainForm once the designer controls exist.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' The save prompt needs both unsaved changes and an enabled Save button, so a read-only
    ''' instance closes without asking.
    ''' </summary>
    Private Sub frmCostAccountingPolicy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = _
                       MsgBoxResult.Yes Then
                ' btnSave_Click ignores sender and e, so passing the closing arguments through is
                ' harmless.
                Call btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, whether or not the user saved, clearing the open marker that Load
        ' sets through setFormStatus.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        ' Writes the whole sheet to the table; success is read back from the shared blnSaved
        ' rather than a return value.
        SaveVerticleSpreadDetails(sprCostAccountingPolicy_Sheet1, "[Cost - AccountingPolicy]")
        ' The changed flag is cleared only when blnSaved reports success.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
ExitHandler:
        Exit Sub
' Errors are only logged under this handler's name, and the user sees no message box.
ErrHandler:
        LogError(Err.Description, "frmCostAccountingPolicy_btnSave_Click")
        Resume ExitHandler
    End Sub
    Private Sub frmCostAccountingPolicy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        ' The colour comes from the shared intRed, intGreen and intBlue, and the grid's grey area
        ' is matched to it.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprCostAccountingPolicy_Sheet1.GrayAreaBackColor = Me.BackColor
        Dim intRow As Integer
        Dim i As Integer
        Dim strContent As String
        Dim strSpace As String = ""
        ' Walks only rows with content, turning each raw element name into a label. Example: cell
        ' text "   Cost audit" gives strSpace of three spaces, Tag "   Cost audit" and a label
        ' built from "Cost audit" with that indent.
        For intRow = 0 To sprCostAccountingPolicy_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strContent = sprCostAccountingPolicy_Sheet1.Cells(intRow, 0).Text
            ' Counts leading spaces and stops at the first other character; an empty cell gives an
            ' empty indent.
            For i = 0 To strContent.Length - 1
                If strContent.Substring(i, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next i
            ' The raw text must be stored before the label overwrites it, because the Tag is the
            ' only remaining source of the element name.
            sprCostAccountingPolicy_Sheet1.Cells(intRow, 0).Tag = strContent
            ' The row matching strSearchedElement is highlighted in yellow.
            If strSearchedElement = strContent.Trim Then
                sprCostAccountingPolicy_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
            End If
            sprCostAccountingPolicy_Sheet1.Cells(intRow, 0).Text = GetLabel(strContent.Trim, strSpace, True)
            ' Rows whose element name appears in dtMandatoryCost get the " -  (Mandatory)" suffix
            ' after the label is built.
            If dtMandatoryCost.Select("ElementName ='" & strContent.Trim & "'").Length > 0 Then
                sprCostAccountingPolicy_Sheet1.Cells(intRow, 0).Text = sprCostAccountingPolicy_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If

        ' Saved values are loaded only after column 0 has been relabelled; lblFillFrom is then
        ' shown only when blnLoadFromSave is True.
        LoadVerticleSpreadDetails(sprCostAccountingPolicy_Sheet1, "[Cost - AccountingPolicy]")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        'code to set form status open or close
        If GetFormStatus(Me.Name) = True Then
            ' The form stays open but read-only: Save, Delete and the grid are disabled and the
            ' status label names UserCompName.
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprCostAccountingPolicy.Enabled = False
        Else
            ' Registers this form as open so that a later open sees it through GetFormStatus.
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprCostAccountingPolicy.Enabled = True
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCostAccountingPolicy_Load")
        Resume ExitHandler

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' A closed or broken connection is replaced by a new one built from
            ' strRegConnectionString before use.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' The delete is limited to the current company, financial year and report type through
            ' parameters.
            StrSql = "Delete From [Cost - AccountingPolicy] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmd.Parameters.AddWithValue("@FY", strFY)
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()
            ' Clears data from column 1 rightward over every non-empty row, keeping the labels;
            ' with three columns it clears columns 1 and 2.
            sprCostAccountingPolicy_Sheet1.ClearRange(0, 1, sprCostAccountingPolicy_Sheet1.NonEmptyRowCount, sprCostAccountingPolicy_Sheet1.ColumnCount - 1, True)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmCostAccountingPolicy_btnDelete_Click")
        Resume ExitHandler
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' Prints the grid under a title built from the form caption and strFY.
        PrintSpreadSheet(sprCostAccountingPolicy, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")
    End Sub
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply to value cells only, so the label column is ignored.
        If sprCostAccountingPolicy_Sheet1.ActiveColumnIndex <> 0 Then
            intFootNoteRow = sprCostAccountingPolicy_Sheet1.ActiveRowIndex
            intFootNoteCol = sprCostAccountingPolicy_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' The element name is taken from the Tag set in Load, trimmed of its indent.
            lblElementName.Text = sprCostAccountingPolicy_Sheet1.Cells(sprCostAccountingPolicy_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 holds the current year and column 2 the previous one; any other column
            ' leaves lblFootNoteFY unchanged.
            If sprCostAccountingPolicy_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprCostAccountingPolicy_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If

            ' An existing note is preloaded so the user edits it rather than retyping it.
            txtFootNote.Text = sprCostAccountingPolicy_Sheet1.Cells(sprCostAccountingPolicy_Sheet1.ActiveRowIndex, sprCostAccountingPolicy_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells are treated as disclosures; their value is shown as RTF in
        ' frmDisclosure.
        If sprCostAccountingPolicy_Sheet1.Cells(sprCostAccountingPolicy_Sheet1.ActiveRowIndex, sprCostAccountingPolicy_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprCostAccountingPolicy_Sheet1.Cells(sprCostAccountingPolicy_Sheet1.ActiveRowIndex, sprCostAccountingPolicy_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell the panel was opened for.
        sprCostAccountingPolicy_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing removes the note from the captured cell, not from the current active cell.
        sprCostAccountingPolicy_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel hides the panel without touching the note or the change flag.
        grpFootNote.Visible = False
    End Sub
    Private Sub sprCostAccountingPolicy_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCostAccountingPolicy.CellDoubleClick
        ' Double-clicking a value cell passes its position to LoadExcelData; the label column is
        ' excluded.
        If e.Column <> 0 Then
            LoadExcelData(sprCostAccountingPolicy_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub sprCostAccountingPolicy_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCostAccountingPolicy.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' For PeachPuff cells the text is mirrored into txtNotetext, where btnRefresh can later
        ' write it back.
        If sprCostAccountingPolicy_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprCostAccountingPolicy_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub
    Private Sub sprCostAccountingPolicy_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCostAccountingPolicy.EnterCell
        blnDataChange = True
        ' A row index of -1 means no real row, so the lookups are skipped.
        If e.Row <> -1 Then
            Dim strElementID As String = ""
            strElementID = sprCostAccountingPolicy_Sheet1.Cells(e.Row, 0).Tag.Trim
            ' A blank Tag skips the lookups, leaving the previous rule and definition text on
            ' screen.
            If strElementID <> "" Then
                txtRule.Text = LoadRule(strElementID, True, "[100310] Cost accounting policy")
                txtDefination.Text = LoadLabelDefination(strElementID, True)
            End If
            txtNotetext.Text = ""
            If sprCostAccountingPolicy_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprCostAccountingPolicy_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            ' The text is written back only when the user confirms and the active cell is still
            ' PeachPuff.
            If sprCostAccountingPolicy_Sheet1.Cells(sprCostAccountingPolicy_Sheet1.ActiveRowIndex, sprCostAccountingPolicy_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprCostAccountingPolicy_Sheet1.Cells(sprCostAccountingPolicy_Sheet1.ActiveRowIndex, sprCostAccountingPolicy_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            End If
        End If
    End Sub
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' When blnValidateData is set, the row named in column 4 of the validation grid's active
        ' row is marked in ActiveSheet before validation runs again.
        If blnValidateData Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' Column 1 takes over column 2's width and column 2 is hidden, then
        ' ValidateCostAuditReport refills the list before it is shown again.
        frmValidation.sprvalidation_Sheet1.Columns(1).Width = frmValidation.sprvalidation_Sheet1.Columns(1).Width + frmValidation.sprvalidation_Sheet1.Columns(2).Width
        frmValidation.sprvalidation_Sheet1.Columns(2).Visible = False
        ValidateCostAuditReport(sprCostAccountingPolicy_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    Private Sub sprCostAccountingPolicy_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCostAccountingPolicy.Change
        ' Any committed change to the grid also marks the form as changed.
        blnDataChange = True
    End Sub
    Private Sub sprCostAccountingPolicy_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCostAccountingPolicy.CellClick
    End Sub

End Class
