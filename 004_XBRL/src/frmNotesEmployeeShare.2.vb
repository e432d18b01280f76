' A form for editing an employee share-based payment note for the current and the previous
' financial year. The main sheet, sprNotes, has one row per element and value columns 1 and 2.
' Button cells in rows 3, 6 and 10 of those columns open one of three group boxes, each with a
' horizontal table that is saved on its own. Load rewrites each row's label from its element name
' and keeps the raw name in the cell Tag, which the cell-entry and footnote handlers read back.
' Handlers share module state: blnDataChange and blnSaved, DiscloserFY (set when a table opens,
' read by that table's save), and intFootNoteRow/intFootNoteColumn (set by the footnote menu, read
' by OK and Clear).
Imports FarPoint.Win.Spread
Partial Public Class frmNotesEmployeeShare
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the MDI parent after InitializeComponent, so the form opens as a child of the
    ''' frmMainForm default instance.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Saves only the main sheet into NotesEmployeeSharebasedPaymentsFY12; the three group-box
    ''' tables are saved by their own buttons.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The result comes from the shared blnSaved flag after the call, not from a return value.
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesEmployeeSharebasedPaymentsFY12")
        If blnSaved = True Then
            ' blnDataChange is cleared only when the save succeeded, so a failed save still
            ' triggers the prompt when the form closes.
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
' Any runtime error is logged under this method's tag, and Resume L0 leaves the method without
' showing a message.
L1:     LogError(Err.Description, "frmNotesEmployeeShare_btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' The prompt appears only when changes are flagged and Save is enabled; Load disables Save
    ''' when the form is already open elsewhere. Closing is never cancelled, whatever the answer.
    ''' </summary>
    Private Sub frmNotesEmployeeShare_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The closing event arguments are passed on as plain EventArgs; the save handler
                ' does not read its arguments.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, after any save, so the form-status entry is removed whether or not
        ' the user saved.
        deleteFormStatus(Me.Name)
    End Sub


    ''' <summary>
    ''' Matches the labels to the main window's width, applies the shared colours, turns element
    ''' names into display labels, loads saved values, highlights the searched element and sets the
    ''' open-form status.
    ''' </summary>
    Private Sub frmNotesEmployeeShare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)

        frmMainForm.pnlMain.Visible = True
        ' intRed, intGreen and intBlue must each be 0 to 255; otherwise the Byte conversion raises
        ' an error, the handler logs it and Load stops here.
        Me.BackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprAverageWeight_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprContractual_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprTermsConditions_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))

        Dim intRowIndex As Integer
        Dim intCount As Integer
        Dim strElementname As String
        Dim strIndentation As String = ""
        Dim intSearchedElemRowIndex As Integer = -1
        ' Column 0 holds each element name, with leading spaces showing its nesting; only the
        ' first NonEmptyRowCount rows are processed.
        For intRowIndex = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strElementname = sprNotes_Sheet1.Cells(intRowIndex, 0).Text
            ' This counts only the leading spaces and stops at the first other character. For
            ' example, "   ShareOptions" gives strIndentation = 3 spaces. An empty name skips the loop and
            ' gives strIndentation = "".
            For intCount = 0 To strElementname.Length - 1
                If strElementname.Substring(intCount, 1) <> " " Then
                    Exit For
                End If
                strIndentation = strIndentation & " "
            Next
            ' Stores the raw name with its spaces in Tag before Text becomes the display label;
            ' EnterCell and the footnote menu trim and read it back.
            sprNotes_Sheet1.Cells(intRowIndex, 0).Tag = strElementname
            ' Compared after trimming; if several rows match, each is painted yellow but the last
            ' one is the row made active later.
            If strSearchedElement = strElementname.Trim() Then
                sprNotes_Sheet1.Cells(intRowIndex, 0).BackColor = Color.Yellow
                intSearchedElemRowIndex = intRowIndex
            End If
            ' GetLabel gets the trimmed name plus the counted indentation, so the label keeps the
            ' same nesting as the original name.
            sprNotes_Sheet1.Cells(intRowIndex, 0).Text = GetLabel(strElementname.Trim(), strIndentation, False)
            ' Elements listed in dtMandatory get a " -  (Mandatory)" suffix and blue text; the
            ' lookup filters on the trimmed name.
            If dtMandatory.Select("ElementName ='" & strElementname.Trim() & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(intRowIndex, 0).Text = sprNotes_Sheet1.Cells(intRowIndex, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intRowIndex, 0).ForeColor = Color.Blue
            End If
        Next

        ' Any other nature of report leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text + " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text + " ( Consolidated )"
        End If
        ' Values are loaded after the labels are rebuilt; lblFillFrom then shows or hides
        ' according to blnLoadFromSave.
        LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesEmployeeSharebasedPaymentsFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        ' Moves the cursor to column 1 (current year) of the searched row; -1 means no row
        ' matched.
        If intSearchedElemRowIndex <> -1 Then
            sprNotes_Sheet1.SetActiveCell(intSearchedElemRowIndex, 1)
        End If
        ' When the form is already marked open, it stays viewable but Save and Delete are disabled
        ' and the red status text names UserCompName; otherwise this form registers itself.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            Call setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmDiscontinuingOperations_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' Column 1 opens a table for strFY, column 2 for strPreviousYear. Rows 3, 6 and 10 open the
    ''' terms, weighted-average and contractual-life tables; each opens only while its group box is
    ''' hidden, and is cleared and then reloaded for DiscloserFY.
    ''' </summary>
    Private Sub sprNotes_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.ButtonClicked
        DeleteRowToolStripMenuItem.Visible = True
        Select Case e.Column
            Case 1
                ' DiscloserFY is set before the row is checked, so it is set even for rows that
                ' open nothing; the table save buttons use it as the year to save under.
                DiscloserFY = strFY
                Select Case e.Row
                    Case 3
                        If grpTermsConditions.Visible = False Then
                            grpTermsConditions.Visible = True
                            grpTermsConditions.BringToFront()
                            grpTermsConditions.Location = New System.Drawing.Point(9, 63)
                            grpTermsConditions.Size = New System.Drawing.Point(1009, 405)
                            grpTermsConditions.Text = "Disclosure of terms and conditions of employee share-based payment arrangement For FY : " & DiscloserFY
                            ' Clearing first keeps values from the other year from remaining in
                            ' cells that the load leaves empty.
                            ClearSpread(sprTermsConditions_Sheet1)
                            LoadHorizontalSpreadDetailsWithHeader(sprTermsConditions_Sheet1, (DiscloserFY), "DisclosureOfTermsAndConditionsFY12", -1)
                        End If
                    Case 6
                        If grpAverageWeight.Visible = False Then
                            ' blnLoadLabel limits label conversion to once per form instance; a
                            ' second pass would read display labels as element names and overwrite
                            ' the Tags.
                            If blnLoadLabel = False Then
                                Dim intRowIndex As Integer
                                Dim intCount As Integer
                                Dim strElementname As String
                                Dim strIndentation As String = ""
                                For intRowIndex = 0 To sprAverageWeight_Sheet1.NonEmptyRowCount - 1
                                    strIndentation = ""
                                    strElementname = sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text
                                    For intCount = 0 To strElementname.Length - 1
                                        If strElementname.Substring(intCount, 1) <> " " Then
                                            Exit For
                                        End If
                                        strIndentation = strIndentation & " "
                                    Next
                                    sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Tag = strElementname
                                    sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text = GetLabel(strElementname.Trim(), strIndentation, False)
                                    If dtMandatory.Select("ElementName ='" & strElementname.Trim() & "'").Length > 0 Then
                                        sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text = sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text & " -  (Mandatory)"
                                    End If
                                Next
                                blnLoadLabel = True
                            End If

                            grpAverageWeight.Visible = True
                            grpAverageWeight.BringToFront()
                            grpAverageWeight.Location = New System.Drawing.Point(19, 57)
                            grpAverageWeight.Size = New System.Drawing.Point(699, 290)
                            ' In this column-1 path the delete-row menu item is hidden while this
                            ' table is open.
                            DeleteRowToolStripMenuItem.Visible = False
                            grpAverageWeight.Text = "Disclosure of number and weighted average exercise prices of stock options For FY : " & DiscloserFY
                            ' Clearing happens after the labels are built, so any cell not painted
                            ' 192,192,255 loses its text before the year's data loads.
                            ClearSpread(sprAverageWeight_Sheet1)
                            LoadHorizontalSpreadDetailsWithHeader(sprAverageWeight_Sheet1, (DiscloserFY), "DisclosureOfNumberAndWeightedAverageExerciseFY12", -1)
                        End If
                    Case 10
                        If grpContractual.Visible = False Then
                            grpContractual.Visible = True
                            grpContractual.BringToFront()
                            grpContractual.Location = New System.Drawing.Point(38, 70)
                            grpContractual.Size = New System.Drawing.Point(403, 370)
                            grpContractual.Text = "Disclosure of number and weighted average remaining contractual life of outstanding stock options For FY : " & DiscloserFY
                            ClearSpread(sprContractual_Sheet1)
                            LoadHorizontalSpreadDetailsWithHeader(sprContractual_Sheet1, (DiscloserFY), "DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", -1)
                            ' The control is 358 pixels wide when the sheet has 10 or more rows
                            ' and 343 otherwise; sprContractual_Advance applies the same rule as
                            ' rows are added.
                            If sprContractual_Sheet1.RowCount >= 10 Then
                                sprContractual.Width = 358
                            Else
                                sprContractual.Width = 343
                            End If
                        End If
                    ' Other rows leave the method here, so the main sheet stays visible.
                    Case Else
                        Exit Sub
                End Select

            ' Same three tables as column 1, loaded and saved under the previous year.
            Case 2
                DiscloserFY = strPreviousYear
                Select Case e.Row
                    Case 3
                        If grpTermsConditions.Visible = False Then
                            grpTermsConditions.Visible = True
                            grpTermsConditions.BringToFront()
                            grpTermsConditions.Location = New System.Drawing.Point(9, 63)
                            grpTermsConditions.Size = New System.Drawing.Point(1009, 405)
                            grpTermsConditions.Text = "Disclosure of terms and conditions of employee share-based payment arrangement For FY : " & DiscloserFY
                            ClearSpread(sprTermsConditions_Sheet1)
                            LoadHorizontalSpreadDetailsWithHeader(sprTermsConditions_Sheet1, (DiscloserFY), "DisclosureOfTermsAndConditionsFY12", -1)
                        End If
                    Case 6
                        If grpAverageWeight.Visible = False Then
                            If blnLoadLabel = False Then
                                Dim intRowIndex As Integer
                                Dim intCount As Integer
                                Dim strElementname As String
                                Dim strIndentation As String = ""
                                For intRowIndex = 0 To sprAverageWeight_Sheet1.NonEmptyRowCount - 1
                                    strIndentation = ""
                                    strElementname = sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text
                                    For intCount = 0 To strElementname.Length - 1
                                        If strElementname.Substring(intCount, 1) <> " " Then
                                            Exit For
                                        End If
                                        strIndentation = strIndentation & " "
                                    Next
                                    sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Tag = strElementname
                                    sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text = GetLabel(strElementname.Trim(), strIndentation, False)
                                    If dtMandatory.Select("ElementName ='" & strElementname.Trim & "'").Length > 0 Then
                                        sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text = sprAverageWeight_Sheet1.Cells(intRowIndex, 0).Text & " -  (Mandatory)"
                                    End If
                                Next
                                blnLoadLabel = True
                            End If
                            grpAverageWeight.Visible = True
                            grpAverageWeight.BringToFront()
                            grpAverageWeight.Location = New System.Drawing.Point(19, 57)
                            grpAverageWeight.Size = New System.Drawing.Point(699, 290)
                            grpAverageWeight.Text = "Disclosure of number and weighted average exercise prices of stock options For FY : " & DiscloserFY
                            ClearSpread(sprAverageWeight_Sheet1)
                            LoadHorizontalSpreadDetailsWithHeader(sprAverageWeight_Sheet1, (DiscloserFY), "DisclosureOfNumberAndWeightedAverageExerciseFY12", -1)
                        End If
                    Case 10
                        If grpContractual.Visible = False Then
                            grpContractual.Visible = True
                            grpContractual.BringToFront()
                            grpContractual.Location = New System.Drawing.Point(38, 70)
                            grpContractual.Size = New System.Drawing.Point(403, 370)
                            grpContractual.Text = "Disclosure of number and weighted average remaining contractual life of outstanding stock options For FY : " & DiscloserFY
                            ClearSpread(sprContractual_Sheet1)
                            LoadHorizontalSpreadDetailsWithHeader(sprContractual_Sheet1, (DiscloserFY), "DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", -1)
                            If sprContractual_Sheet1.RowCount >= 10 Then
                                sprContractual.Width = 358
                            Else
                                sprContractual.Width = 343
                            End If
                        End If
                    Case Else
                        Exit Sub
                End Select
        End Select
        ' Reached after rows 3, 6 or 10 in columns 1 and 2, and for any other column, since the
        ' outer Select has no Case Else. The main sheet and its panels stay hidden until a close
        ' button restores them.
        sprNotes.Visible = False
        GroupBox3.Visible = False
        GroupBox4.Visible = False
        grpText.Visible = False
    End Sub

    ''' <summary>
    ''' Empties Text in every cell except those whose back colour is exactly 192,192,255, which keep
    ''' their text. Row and column counts are unchanged, so rows added by Advance remain as blank
    ''' rows.
    ''' </summary>
    Private Sub ClearSpread(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intColCount As Integer
        Dim intRowCount As Integer
        For intRowCount = 0 To Spread.RowCount - 1
            For intColCount = 0 To Spread.ColumnCount - 1
                If Spread.Cells(intRowCount, intColCount).BackColor <> Color.FromArgb(192, 192, 255) Then
                    Spread.Cells(intRowCount, intColCount).Text = ""
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Each close button hides its group box and shows the four controls hidden by
    ''' sprNotes_ButtonClicked; a hidden box is reloaded the next time its button cell is clicked.
    ''' </summary>
    Private Sub btnCloseTerms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseTerms.Click
        grpTermsConditions.Visible = False
        sprNotes.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    Private Sub btnCloseAverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseAverage.Click
        grpAverageWeight.Visible = False
        sprNotes.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    Private Sub btnCloseContractual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseContractual.Click
        grpContractual.Visible = False
        sprNotes.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    ''' <summary>
    ''' Saves under DiscloserFY, the year chosen when the box was opened. blnDataChange is not
    ''' touched, so the main sheet's closing prompt does not change.
    ''' </summary>
    Private Sub btnSaveTerms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTerms.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprTermsConditions_Sheet1, DiscloserFY, "DisclosureOfTermsAndConditionsFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Saves the weighted-average table under the year the box was opened for.
    ''' </summary>
    Private Sub btnSaveAverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAverage.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprAverageWeight_Sheet1, DiscloserFY, "DisclosureOfNumberAndWeightedAverageExerciseFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Saves the contractual-life table under the year the box was opened for.
    ''' </summary>
    Private Sub btnSaveContractual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveContractual.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprContractual_Sheet1, DiscloserFY, "DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, deletes this company's rows for strFY from the main table and the three
    ''' table stores, then blanks all four grids. Previous-year rows are not deleted.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The shared connection is reopened with strRegConnectionString only when closed or
            ' broken; an open connection is reused.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [NotesEmployeeSharebasedPaymentsFY12] Where CompanyID = @CompanyID And FY = @FY"
            Dim sqlComm As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            sqlComm.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' A Nothing strFY is sent as an empty string, since AddWithValue needs a value.
            sqlComm.Parameters.AddWithValue("@FY", If(strFY, ""))
            ' The four deletes run one by one without a transaction; if one raises an error, the
            ' handler logs it, earlier deletes stay done and the grids are not cleared.
            sqlComm.ExecuteNonQuery()
            StrSql = "Delete From [DisclosureOfTermsAndConditionsFY12] Where CompanyID = @CompanyID And FY = @FY"
            sqlComm = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            sqlComm.Parameters.AddWithValue("@CompanyID", intCompanyID)
            sqlComm.Parameters.AddWithValue("@FY", If(strFY, ""))
            sqlComm.ExecuteNonQuery()
            StrSql = "Delete From [DisclosureOfNumberAndWeightedAverageExerciseFY12] Where CompanyID = @CompanyID And FY = @FY"
            sqlComm = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            sqlComm.Parameters.AddWithValue("@CompanyID", intCompanyID)
            sqlComm.Parameters.AddWithValue("@FY", If(strFY, ""))
            sqlComm.ExecuteNonQuery()
            StrSql = "Delete From [DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12] Where CompanyID = @CompanyID And FY = @FY"
            sqlComm = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            sqlComm.Parameters.AddWithValue("@CompanyID", intCompanyID)
            sqlComm.Parameters.AddWithValue("@FY", If(strFY, ""))
            sqlComm.ExecuteNonQuery()
            ' Clears data from column 1 rightwards across the non-empty rows, leaving column 0
            ' labels; with three columns, columns 1 and 2 are blanked.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.NonEmptyRowCount, sprNotes_Sheet1.ColumnCount - 1, True)
            ClearSpread(sprTermsConditions_Sheet1)
            ClearSpread(sprAverageWeight_Sheet1)
            ClearSpread(sprContractual_Sheet1)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            ' blnDataChange is left as it was, so closing may still offer to save the now-empty
            ' sheet.
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNotesDiscontinuingOperations - btnDelete_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' Double-clicking a value cell hands its position to LoadExcelData; the label column is
    ''' ignored.
    ''' </summary>
    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        If e.Column <> 0 Then
            LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Any edit flags unsaved changes. The note box is blanked, then refilled when the edited cell
    ''' is PeachPuff.
    ''' </summary>
    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' PeachPuff cells are the ones whose text txtNotetext shows and btnRefresh writes back.
        If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    ''' <summary>
    ''' Entering any cell also sets blnDataChange, so the closing prompt can appear without an
    ''' actual edit. e.Row of -1 is ignored.
    ''' </summary>
    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        If e.Row <> -1 Then
            blnDataChange = True
            Dim strElementname As String = ""
            ' Reads the raw element name kept in Tag by Load; an empty name skips the rule and
            ' definition lookups.
            strElementname = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim()
            If strElementname <> "" Then
                txtRule.Text = LoadRule(strElementname, False, "")
                txtDefination.Text = LoadLabelDefination(strElementname, False)
            End If
            txtNotetext.Text = ""
            If sprNotes_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = ""
                txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any answer other than Cancel goes ahead, and the text is written only when the active cell
    ''' is PeachPuff.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The title joins the form caption, "For F.Y." and strFY with no space between the caption and
    ''' "For".
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Has no effect on column 0. The active cell is stored in intFootNoteRow and
    ''' intFootNoteColumn, so OK and Clear act on it even if the selection moves while the box is
    ''' open.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprNotes_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim()
            ' Any column other than 1 or 2 leaves lblFootNoteFY showing its previous text.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The footnote box starts with the cell's current note.
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    ''' <summary>
    ''' Only LightCyan cells open the viewer; their value is cast to String and loaded as RTF. The
    ''' year is strFY for column 1 and strPreviousYear for any other column.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & If(sprNotes_Sheet1.ActiveColumnIndex = 1, strFY, strPreviousYear)
            frmDisclosure.rtxtDisclosure.Rtf = (CType(sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Value, String))
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell that was active when the footnote box was opened.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Removes the stored cell's note and flags a change, so closing will offer to save.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    ''' <summary>
    ''' Hides the box without changing the note or blnDataChange.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' On a forward advance the terms sheet gets one more row, so entry can continue into a new
    ''' row.
    ''' </summary>
    Private Sub sprTermsConditions_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTermsConditions.Advance
        If e.AdvanceNext = True Then
            sprTermsConditions_Sheet1.RowCount = sprTermsConditions_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The width is chosen before the row is added: at 9 rows the width stays 343 and the count
    ''' becomes 10; the next forward advance sets 358.
    ''' </summary>
    Private Sub sprContractual_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprContractual.Advance
        If e.AdvanceNext = True Then
            If sprContractual_Sheet1.RowCount >= 10 Then
                sprContractual.Width = 358

            Else
                sprContractual.Width = 343

            End If
            sprContractual_Sheet1.RowCount = sprContractual_Sheet1.RowCount + 1
        End If
    End Sub
End Class
