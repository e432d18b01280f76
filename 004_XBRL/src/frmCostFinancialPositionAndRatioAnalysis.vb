''' <summary>
''' A form that edits one cost-report schedule as a vertical grid. Column 0 holds element labels,
''' column 1 holds current-year values and column 2 holds previous-year values, and the values are
''' loaded from and saved to the "[Cost - FinancialPositionandRatioAnalysis]" table. Load replaces
''' each label cell's text with a display label and keeps the raw element name in the cell's Tag,
''' which the cell-entry and footnote handlers trim and read back. Edits and footnote changes set
''' blnDataChange, and closing checks that flag to offer a save. A shared form-status record limits
''' editing to one session: Load claims it, or opens the form read-only if another session holds it,
''' and closing releases it.
''' </summary>
Public Class frmCostFinancialPositionAndRatioAnalysis
    ''' <summary>
    ''' Set by grid edits and by footnote OK or Clear, and cleared only by a successful save;
    ''' FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Dim blnDataChange As Boolean
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub frmFinancialPositionAndRatioAnalysis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'unlock the form
        If blnDataChange AndAlso btnSave.Enabled Then
            ' The prompt appears only with unsaved edits and Save enabled, so a read-only copy
            ' closes without asking; answering No closes and discards the edits.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The closing event args are passed straight to the save handler as its EventArgs.
                btnSave_Click(sender, e)
                ' A flag that is still set after the save means the save failed or raised an
                ' error, so closing is cancelled and the form stays open with its status record
                ' kept.
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Runs on every close that is not cancelled, releasing the form-status record so another
        ' session can edit this form.
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Hands the whole grid to SaveVerticleSpreadDetails for the schedule's table, then reads the
    ''' shared blnSaved to judge the result.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Errors are logged and reported to the user.
        On Error GoTo err_Handler
        '------ Code for Saving Lines ----'
        SaveVerticleSpreadDetails(sprFinancialPositionandRatioAnalysis_Sheet1, "[Cost - FinancialPositionandRatioAnalysis]")
        ' The change flag is cleared only when the save reports success.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
ExitHandler:
        Exit Sub
' Any runtime error in the save lands here; blnDataChange stays set, so a save started from
' FormClosing leaves the form open.
err_Handler:
        Call LogError(Err.Description, "frmCostFinancialPositionAndRatioAnalysis_btnSave_Click")
        MsgBox("Data not Saved")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Labels are decorated before values are loaded, and the form-status check comes last, so a
    ''' read-only copy still shows its data.
    ''' </summary>
    Private Sub frmFinancialPositionAndRatioAnalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        ' The form and the grid's empty area take the shared colour values intRed, intGreen and
        ' intBlue.
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprFinancialPositionandRatioAnalysis_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)

        ' Set All formula fields to Lock
        DRALETIX.LockFormulaFields(sprFinancialPositionandRatioAnalysis, 1, 2)

        Dim intCount, intCount1 As Integer
        Dim strElements, strTemp As String
        strElements = ""
        ' A value of -1 means no row matched strSearchedElement, and the active-cell step below is
        ' then skipped.
        Dim intRowIdx As Integer = -1

        'Load Label of Elements
        For intCount = 0 To sprFinancialPositionandRatioAnalysis_Sheet1.NonEmptyRowCount - 1
            ' Counts leading spaces so the indentation survives relabelling; "  Revenue" gives two
            ' spaces, which GetLabel receives with the trimmed name. The loop stops at the first
            ' non-space.
            strElements = ""
            strTemp = sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).Text
            For intCount1 = 0 To strTemp.Length - 1
                If strTemp.Substring(intCount1, 1) = " " Then
                    strElements = strElements & " "
                Else
                    Exit For
                End If
            Next
            'Store Actual Label in .tag
            sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).Tag = strTemp
            ' Rows whose trimmed name equals the searched element are shown in yellow; if several
            ' rows match, the last one becomes the active row.
            If strSearchedElement = strTemp.Trim Then
                sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).BackColor = Color.Yellow
                intRowIdx = intCount
            End If
            ' Elements whose taxonomy DataType is xbrli:monetaryItemType, compared
            ' case-insensitively, are drawn in maroon; only the first matching taxonomy row is
            ' read.
            If dtTaxonomyCost.Select("ElementName='" & strTemp.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strTemp.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).ForeColor = Color.Maroon
                End If
            End If
            ' The display label overwrites the cell text, so later code must use Tag, not Text, to
            ' get the element name.
            sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).Text = GetLabel(strTemp.Trim, strElements, True)
            ' Elements listed in dtMandatoryCost get " -  (Mandatory)" appended after the display
            ' label.
            If dtMandatoryCost.Select("ElementName ='" & strTemp.Trim & "'").Length > 0 Then
                sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).Text = sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intCount, 0).Text & " -  (Mandatory)"
            End If
        Next
        ' Any other report nature leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If


        'Load Values of Elements
        LoadVerticleSpreadDetails(sprFinancialPositionandRatioAnalysis_Sheet1, "[Cost - FinancialPositionandRatioAnalysis]")


        ' The fill-from label shows whenever blnLoadFromSave is set; Delete hides it again.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' Moves the cursor to the current-year value of the searched row.
        If intRowIdx <> -1 Then
            sprFinancialPositionandRatioAnalysis_Sheet1.SetActiveCell(intRowIdx, 1)
        End If

        ' If another session holds this form, Save, Delete and the grid are disabled; with Save
        ' disabled, FormClosing never prompts.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprFinancialPositionandRatioAnalysis.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprFinancialPositionandRatioAnalysis.Enabled = True
        End If
ExitHandler:
        Exit Sub
' An error skips the rest of Load, including the form-status step.
Err_Handler:
        Call LogError(Err.Description, "frmCostFinancialPositionAndRatioAnalysis_Load")
        Resume ExitHandler
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title joins the form caption with the current financial year.
        PrintSpreadSheet(sprFinancialPositionandRatioAnalysis, Me.Text & " For F.Y." & strFY, "GalreRen XBRL")
    End Sub


    ''' <summary>
    ''' After the user confirms, removes every saved row for the current company, financial year and
    ''' report nature, then clears the grid.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        Dim cmdDraleTix As SqlClient.SqlCommand
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is replaced with a new one and opened only when it is closed
            ' or broken.
            If (cnDraleTix.State = ConnectionState.Closed) Or (cnDraleTix.State = ConnectionState.Broken) Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Cost - FinancialPositionandRatioAnalysis] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            cmdDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' A null financial year is sent as an empty string instead.
            cmdDraleTix.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
            cmdDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdDraleTix.ExecuteNonQuery()
            ClearSpread(sprFinancialPositionandRatioAnalysis_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
ExitHandler:
        Exit Sub
' Errors are logged only; no message is shown to the user.
Err_Handler:
        Call LogError(Err.Description, "frmCostFinancialPositionAndRatioAnalysis_btnDelete_Click")
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Stores the footnote text as the Note of the active cell and marks the data changed, so
    ''' closing offers a save.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprFinancialPositionandRatioAnalysis_Sheet1.Cells(sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex, sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Hides the panel without touching the note or the change flag.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Empties the active cell's note and counts that as a change.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprFinancialPositionandRatioAnalysis_Sheet1.Cells(sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex, sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Double-clicking a value column passes that cell to LoadExcelData; the label column is
    ''' ignored.
    ''' </summary>
    Private Sub sprFinancialPositionandRatioAnalysis_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprFinancialPositionandRatioAnalysis.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprFinancialPositionandRatioAnalysis_Sheet1, e.Row, e.Column)
    End Sub


    ''' <summary>
    ''' Row -1 is ignored; otherwise the trimmed Tag gives the element name, which fills the rule
    ''' and definition boxes under this schedule's fixed screen name.
    ''' </summary>
    Private Sub sprFinancialPositionandRatioAnalysis_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprFinancialPositionandRatioAnalysis.EnterCell
        If e.Row = -1 Then Exit Sub
        Dim strScreenName, strElementName As String
        strElementName = ""
        strElementName = (sprFinancialPositionandRatioAnalysis_Sheet1.Cells(e.Row, 0).Tag.Trim)
        If strElementName <> "" Then
            ' Sheet Name for Rules and Repository
            'Load Business Rule and Element Repository
            strScreenName = "[100400] Financial position and ratio analysis"
            txtRule.Text = LoadRule(strElementName, True, strScreenName)
            txtDefination.Text = LoadLabelDefination(strElementName, True)
        End If
    End Sub

    ''' <summary>
    ''' Delete or Escape blanks the active cell only when it is selected and unlocked, so locked
    ''' formula cells keep their contents.
    ''' </summary>
    Private Sub sprFinancialPositionandRatioAnalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprFinancialPositionandRatioAnalysis.KeyDown
        Dim intRow As Integer = sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprFinancialPositionandRatioAnalysis_Sheet1.IsSelected(intRow, intCol) And Not sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intRow, intCol).Locked Then
                sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only on rich-text cells; it shows the cell's Value as RTF, titled with strFY for column
    ''' 1 or strPreviousYear for column 2.
    ''' </summary>
    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        If TypeOf (sprFinancialPositionandRatioAnalysis_Sheet1.Cells(sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex, sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex).CellType) Is FarPoint.Win.Spread.CellType.RichTextCellType Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            If sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            ElseIf sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
            End If
            frmDisclosure.rtxtDisclosure.Rtf = sprFinancialPositionandRatioAnalysis_Sheet1.Cells(sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex, sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Opens the footnote panel filled with the element name, the year matching the column and the
    ''' cell's existing note; column 0 leaves the year label as it was.
    ''' </summary>
    Private Sub InsertFootToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootToolStripMenuItem.Click
        If sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex <> -1 Then
            Me.grpFootNote.Visible = True
            Me.grpFootNote.BringToFront()
            lblElementName.Text = sprFinancialPositionandRatioAnalysis_Sheet1.Cells(sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprFinancialPositionandRatioAnalysis_Sheet1.Cells(sprFinancialPositionandRatioAnalysis_Sheet1.ActiveRowIndex, sprFinancialPositionandRatioAnalysis_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim intRow, intCount As Integer

        ' Check whether Data Exist or not
        intCount = 0
        ' Only column 1 is checked; with 40 non-empty rows and 40 blank values the counts match
        ' and validation stops, and with zero rows 0 equals 0, so it also stops.
        For intRow = 0 To sprFinancialPositionandRatioAnalysis_Sheet1.NonEmptyRowCount - 1
            If sprFinancialPositionandRatioAnalysis_Sheet1.Cells(intRow, 1).Text = "" Then
                intCount = intCount + 1
            End If
        Next
        If intCount = sprFinancialPositionandRatioAnalysis_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If


        ' When blnValidateData is set, column 4 of the validation grid's active row holds a row
        ' index, and that row's label cell on ActiveSheet is recoloured before the validation form
        ' is closed.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' Shows column 2 and widens column 1 by column 2's width, then ValidateCostAuditReport
        ' fills the grid before it is shown.
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        ValidateCostAuditReport(sprFinancialPositionandRatioAnalysis_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' Both committed changes and keystrokes inside an open editor set the flag, so an edit that is
    ''' not yet committed still triggers the prompt.
    ''' </summary>
    Private Sub sprFinancialPositionandRatioAnalysis_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprFinancialPositionandRatioAnalysis.Change
        blnDataChange = True
    End Sub

    Private Sub sprFinancialPositionandRatioAnalysis_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinancialPositionandRatioAnalysis.EditChange
        blnDataChange = True
    End Sub


    Private Sub sprFinancialPositionandRatioAnalysis_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprFinancialPositionandRatioAnalysis.CellClick

    End Sub
End Class
