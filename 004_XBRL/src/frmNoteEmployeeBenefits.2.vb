' Edits the employee benefits note for the current company, FY and report type. The sprNotes grid
' holds the current FY in column 1 and the previous year in column 2. A pop-up group holds
' sprEmployeeBenefits, where each data column is one defined benefit plan member. On load, each
' label's raw text, including its leading-space indent, is kept in the column 0 Tag before the
' visible label is rebuilt, and later handlers read element names back from that Tag. Cell colours
' act as markers: PeachPuff cells are edited through txtNotetext, LightCyan cells hold RTF
' disclosures, and grey (224,224,224) rows are skipped on save.
Imports System.Data
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Partial Public Class frmNoteEmployeeBenefits
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row and column of the cell the footnote box was opened for. They stay -1 until the footnote
    ''' menu item runs, so btnOk and btnClear depend on that menu having been used first.
    ''' </summary>
    Private intFootNoteRow As Integer = -1
    Private intFootNoteCol As Integer = -1

    ''' <summary>
    ''' Any error is logged and the handler exits at L0, so every step after the failing line is
    ''' skipped, including the form status check.
    ''' </summary>
    Private Sub frmNoteEmployeeBenefits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True

        lblEmployeeBenefits.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprEmployeeBenefits_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Dim intRow As Integer, I As Integer, strLabel As String
        ' intSearchedRow stays -1 when no label matches strSearchedElement; the active-cell step
        ' after loading uses that as its test.
        Dim strSpace As String = "", intSearchedRow As Integer = -1
        For intRow = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strLabel = sprNotes_Sheet1.Cells(intRow, 0).Text
            ' Counts leading spaces up to the first non-space character. For example, "
            ' Gratuity" yields three spaces, and an empty label yields "". The count is passed to
            ' GetLabel with the trimmed name.
            For I = 0 To strLabel.Length - 1
                If strLabel.Substring(I, 1) <> " " Then
                    Exit For
                Else
                    strSpace = strSpace + " "
                End If
            Next
            ' The untrimmed original text is stored before Text is overwritten. The footnote menu
            ' and EnterCell later read the element name from this Tag, not from the displayed
            ' label.
            sprNotes_Sheet1.Cells(intRow, 0).Tag = strLabel
            ' Every matching row is highlighted, but if several rows match, only the last one is
            ' kept in intSearchedRow.
            If strSearchedElement = strLabel.Trim Then
                sprNotes_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intSearchedRow = intRow
            End If
            sprNotes_Sheet1.Cells(intRow, 0).Text = GetLabel(strLabel.Trim, strSpace, False)
            ' Elements listed in dtMandatory get the suffix and blue text. The trimmed name is
            ' placed inside single quotes in the filter expression.
            If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then sprNotes_Sheet1.Cells(intRow, 0).Text = sprNotes_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)" : sprNotes_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue


        Next


        ' Report types other than Standalone and Consolidated leave the title unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblEmployeeBenefits.Text = lblEmployeeBenefits.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblEmployeeBenefits.Text = lblEmployeeBenefits.Text & " ( Consolidated )"
        End If

        ' Runs after the labels and Tags are set, so the row labels are already rebuilt when the
        ' data is loaded.
        LoadEmployeeBenefits()

        ' Puts focus on the current FY column of the searched row.
        If intSearchedRow <> -1 Then
            sprNotes_Sheet1.SetActiveCell(intSearchedRow, 1)
        End If
        ' If GetFormStatus returns True, the form opens read-only, with Save and Delete disabled.
        ' Otherwise the form registers itself through setFormStatus and hides the status label.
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
    L0:
        Exit Sub
    L1:
        LogError(Err.Description, "frmNoteEmployeeBenefits_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' Column 1 selects the current FY and column 2 the previous year; other columns keep the last
    ''' DiscloserFY. The rest runs only while the group is hidden, so a click while it is open
    ''' changes DiscloserFY but neither lblFY nor the grid.
    ''' </summary>
    Private Sub sprNotes_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.ButtonClicked
        Select Case e.Column
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear

        End Select
        If grpDetailsOfEmployeeBenefits.Visible = False Then
            grpDetailsOfEmployeeBenefits.Visible = True
            grpDetailsOfEmployeeBenefits.BringToFront()
            lblFY.Text = DiscloserFY
            grpDetailsOfEmployeeBenefits.Location = New System.Drawing.Point(3, 62)
            grpDetailsOfEmployeeBenefits.Visible = True
            grpDetailsOfEmployeeBenefits.BringToFront()
            grpDetailsOfEmployeeBenefits.Width = frmMainForm.Width
            Dim intRow As Integer, I As Integer, strLabel As String
            Dim strSpace As String

            ' blnLoadLabel limits the label rewrite to one pass. A second pass would read the
            ' already rebuilt text, possibly with the Mandatory suffix, and store it in Tag as if
            ' it were the element name.
            If Not blnLoadLabel Then
                strSpace = ""
                For intRow = 0 To sprEmployeeBenefits_Sheet1.NonEmptyRowCount - 1
                    strSpace = ""
                    strLabel = sprEmployeeBenefits_Sheet1.Cells(intRow, 0).Text
                    For I = 0 To strLabel.Length - 1
                        If strLabel.Substring(I, 1) <> " " Then
                            Exit For
                        Else
                            strSpace = strSpace + " "
                        End If
                    Next

                    sprEmployeeBenefits_Sheet1.Cells(intRow, 0).Tag = strLabel
                    If strSearchedElement = strLabel.Trim Then
                        sprEmployeeBenefits_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                    End If
                    sprEmployeeBenefits_Sheet1.Cells(intRow, 0).Text = GetLabel(strLabel.Trim, strSpace, False)
                    ' Unlike the main grid, mandatory rows here get only the suffix, with no
                    ' colour change.
                    If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then sprEmployeeBenefits_Sheet1.Cells(intRow, 0).Text = sprEmployeeBenefits_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                Next
                blnLoadLabel = True
            End If
            grpDetailsOfEmployeeBenefits.Text = "Disclosure Of Defined Benefit Plans For FY : " & DiscloserFY
            ' Each time the panel opens, the grid is cleared from column 1 and reloaded from
            ' NotesOfDefinedBenefitPlansFY12 for DiscloserFY.
            ClearSpread(sprEmployeeBenefits_Sheet1, 1)
            LoadHorizontalSpreadDetails2(sprEmployeeBenefits_Sheet1, DiscloserFY, "NotesOfDefinedBenefitPlansFY12", 0)
        End If
    End Sub

    ''' <summary>
    ''' Any edit marks the form as changed. txtNotetext mirrors the cell only for PeachPuff cells in
    ''' the two year columns; otherwise it is left blank.
    ''' </summary>
    Private Sub sprNotes_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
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

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title joins the form caption with the current FY.
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Label cells in column 0 cannot take a footnote. The active position is saved so that OK or
    ''' Clear still targets it if the user moves to another cell.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprNotes_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()

        intFootNoteRow = sprNotes_Sheet1.ActiveRowIndex
        intFootNoteCol = sprNotes_Sheet1.ActiveColumnIndex
        ' The element name comes from the Tag set during Load, trimmed of its indent.
        lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
        ' lblFootNoteFY shows which year the footnote belongs to, matching the column layout used
        ' elsewhere.
        If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        ' The cell's existing note is loaded for editing.
        txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell the footnote box was opened from, even if another cell is
        ' active now.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Empties the note at the saved position and counts as a data change.
        sprNotes_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hides the box without touching the note or blnDataChange.
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click

        ' Only LightCyan cells open the viewer; the cell Value is assigned as RTF to
        ' rtxtDisclosure, and the title uses the year of the column.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then


            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value
            End If

        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim trans As SqlTransaction = Nothing
        On Error GoTo L1
        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Do you want to delete All Data saved in the " & lblEmployeeBenefits.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when Closed or Broken; any other state is
            ' used as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Both the note table and the defined benefit table are cleared for the current FY and
            ' report type only, in one transaction. A null FY is sent as an empty string.
            trans = cnDraleTix.BeginTransaction()
            StrSql = "Delete From [NotesEmployeeBenefits] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim cmdDraleTix As New SqlCommand(StrSql, cnDraleTix, trans)
            cmdDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdDraleTix.ExecuteNonQuery()
            StrSql = "Delete From [NotesOfDefinedBenefitPlansFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            cmdDraleTix = New SqlCommand(StrSql, cnDraleTix, trans)
            cmdDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdDraleTix.ExecuteNonQuery()
            trans.Commit()
            ' ClearRange starts at column 1, so the labels and their Tags in column 0 survive for
            ' later saves and lookups.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount, True)
            ClearSpread(sprEmployeeBenefits_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False

        End If
    L0:
        Exit Sub
    L1:
        LogError(Err.Description, "frmNoteEmployeeBenefits - btnDelete_Click")
        ' trans is still Nothing if the error happened before BeginTransaction; it is passed to
        ' RollbackTransaction either way.
        RollbackTransaction(trans, "frmNoteEmployeeBenefits - RollbackTransaction")
        MsgBox("Data could not be deleted. No data was removed.", MsgBoxStyle.Exclamation)
        Resume L0
    End Sub

    Private Sub sprNotes_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick

    End Sub
    ''' <summary>
    ''' Delete or Escape resets only the active cell, and only if it is selected and not locked.
    ''' </summary>
    Private Sub sprNotes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim CurRow As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim Curcol As Integer = sprNotes_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            If sprNotes_Sheet1.IsSelected(CurRow, Curcol) And Not sprNotes_Sheet1.Cells(CurRow, Curcol).Locked Then
                sprNotes_Sheet1.Cells(CurRow, Curcol).ResetText()
            End If
        End If
    End Sub

    Private Sub sprNotes_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' Row -1 arrives when no data row is entered, and there is no Tag to read.
        If e.Row = -1 Then Exit Sub
        Dim strElemname As String = ""
        ' The Tag holds the raw label set in Load; its trimmed form selects the rule and the
        ' definition shown.
        strElemname = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElemname <> "" Then
            txtRule.Text = LoadRule(strElemname, False, "EmployeeBenefits")
            txtDefination.Text = LoadLabelDefination(strElemname, False)
        End If

        ' Same PeachPuff mirroring as EditChange, but it uses the sheet's active position rather
        ' than the event arguments.
        txtNotetext.Text = ""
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

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' After confirmation, only a PeachPuff cell receives the text. Any other cell is left
        ' unchanged without a message.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor <> Color.PeachPuff Then Exit Sub
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        blnDataChange = True
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Only hides the panel; grid edits are not saved here.
        grpDetailsOfEmployeeBenefits.SendToBack()
        grpDetailsOfEmployeeBenefits.Hide()

    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' FY is always strFY, while YearDetail is lblFY.Text, the year the panel was opened for.
        ' Both year views are therefore stored under the current FY and told apart by YearDetail.
        SaveHoriZontalSpreadDetails2(sprEmployeeBenefits_Sheet1, strFY, lblFY.Text, "NotesOfDefinedBenefitPlansFY12", 0)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

    End Sub
    ''' <summary>
    ''' Replaces one company, FY, report type and YearDetail slice of TableNameToSave. It deletes
    ''' the existing rows, builds one new row per data column from the sheet, and inserts them, all
    ''' in one transaction.
    ''' </summary>
    Public Sub SaveHoriZontalSpreadDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal FYDetail As String, ByVal TableNameToSave As String, Optional ByVal introw As Integer = 0)
        On Error GoTo L1
        Dim dtAdapDraleTix As SqlDataAdapter
        Dim dsDraleTix As New DataSet
        Dim dtDraleTix As New DataTable
        Dim drCurrent As DataRow
        Dim i As Integer, j As Integer
        Dim trnSave As SqlTransaction = Nothing
        ' blnSaved stays False unless every step succeeds; any error jumps to L1, which rolls the
        ' delete back, and the caller then reports "Data Not Saved".
        blnSaved = False
        ' Same reopen rule as delete: only a Closed or Broken connection is replaced.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        trnSave = cnDraleTix.BeginTransaction()
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDraleTix As New SqlCommand(StrSql, cnDraleTix, trnSave)
        cmdDraleTix.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        cmdDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDraleTix.ExecuteNonQuery()
        ' After the delete in the same transaction, this select returns no rows. It supplies the
        ' table schema and the select command that SqlCommandBuilder needs.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        dtAdapDraleTix = New SqlDataAdapter(StrSql, cnDraleTix)
        dtAdapDraleTix.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        dtAdapDraleTix.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dtAdapDraleTix.SelectCommand.Transaction = trnSave
        dtAdapDraleTix.Fill(dsDraleTix, TableNameToSave)
        dtDraleTix = dsDraleTix.Tables(TableNameToSave)
        ' One record per data column: with four columns, j runs 1 to 3, giving the Foreign,
        ' Domestic and Multiemployer members. Any column past 3 gets no MemberName.
        For j = 1 To Spread.ColumnCount - 1
            drCurrent = dtDraleTix.NewRow
            drCurrent("CompanyID") = intCompanyID
            drCurrent("FY") = FY
            drCurrent("ReportType") = intNatureOfReport
            drCurrent("YearDetail") = FYDetail
            If j = 1 Then
                drCurrent("MemberName") = "ForeignDefinedBenefitPlansMember"
            ElseIf j = 2 Then
                drCurrent("MemberName") = "DomesticDefinedBenefitPlansMember"
            ElseIf j = 3 Then
                drCurrent("MemberName") = "MultiemployerDefinedBenefitPlansMember"
            End If
            ' Row 0 is never saved. Each row's value goes to the field named by that row header's
            ' Tag.
            For i = 1 To Spread.RowCount - 1
                ' Shading is judged by column 1 only, so a grey row there is skipped for every
                ' member column.
                If Spread.Cells(i, 1).BackColor = Color.FromArgb(224, 224, 224) Then GoTo Nextstep  'Skip Shaded Region
                ' Rows 50, 51, 52, 56, 94 and 95 are never written, whatever their colour.
                If i = 50 Or i = 51 Or i = 52 Or i = 56 Then GoTo Nextstep
                If i >= 94 And i <= 95 Then GoTo Nextstep
                ' Rich text cells store their Value so the formatting is kept; other cells store
                ' the displayed Text.
                If (TypeOf Spread.Cells(i, j).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType) Then
                    drCurrent(Spread.RowHeader.Rows(i).Tag) = Spread.Cells(i, j).Value
                Else
                    drCurrent(Spread.RowHeader.Rows(i).Tag) = Spread.Cells(i, j).Text
                End If
Nextstep:
            Next i
            dtDraleTix.Rows.Add(drCurrent)
        Next
        ' The generated insert command must carry trnSave: SqlClient rejects a command on a
        ' connection with a pending local transaction unless the command is enlisted in it.
        Dim objCmdBuilder As New SqlClient.SqlCommandBuilder
        objCmdBuilder = New SqlClient.SqlCommandBuilder(dtAdapDraleTix)
        dtAdapDraleTix.InsertCommand = objCmdBuilder.GetInsertCommand()
        dtAdapDraleTix.InsertCommand.Transaction = trnSave
        dtAdapDraleTix.Update(dtDraleTix)
        trnSave.Commit()
        ' Set only after the commit succeeds; btnsubmit reads it to choose its message.
        blnSaved = True
L0:
        Exit Sub
L1:
        ' The error is logged and the whole delete-and-insert is rolled back. Execution resumes at
        ' L0 with blnSaved still False.
        LogError(Err.Description, "frmNoteEmployeeBenefits - SaveHoriZontalSpreadDetails")
        RollbackTransaction(trnSave, "frmNoteEmployeeBenefits - RollbackTransaction")
        Resume L0
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Column 0 holds labels, so double-clicks there are ignored; other cells are passed to
        ' LoadExcelData with their position.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)

    End Sub
    Private Sub sprEmployeeBenefits_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprEmployeeBenefits.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprEmployeeBenefits_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteDefinedBenefitPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDefinedBenefitPlans.Click
        ' Removes the defined benefit rows for the year the panel was opened for, through
        ' DeleteTableDetails with 1 as its last argument.
        DeleteTableDetails(sprEmployeeBenefits_Sheet1, lblFY.Text, "NotesOfDefinedBenefitPlansFY12", 1)
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' When blnValidateData is set, column 4 of the validation grid's active row gives a row
        ' index. Column 0 of that row on ActiveSheet is tinted before the validation form is
        ' closed, re-run on sprNotes and shown again.
        If blnValidateData Then ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        frmValidation.Close()
        ValidateOtherSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataDefinedBenefitPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDefinedBenefitPlans.Click
        ' Only shows the validation form; no validation is run on the defined benefit grid here.
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
