' Runs the borrowing notes form. A vertical main sheet is saved and loaded through shared helpers
' against NotesBorrowingFY12, and two pop-up detail grids, one for borrowings and one for bonds or
' debentures, hold rows keyed by company, FY, report type and a disclosure year. A button in the
' main sheet opens a detail grid; its row picks which grid and its column picks the current or
' previous year, stored in DiscloserFY for the later load and save. Shared state ties the paths
' together: cnDraleTix and StrSql are reused by every query, blnSaved is read after each save
' call, edits set blnDataChange, and closing offers to save while that flag is set.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmNotesBorrowing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also called from FormClosing. When blnAutoSave is set, the outcome is silent either way, and
    ''' errors are only logged.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrPart
        ' The result comes back only through blnSaved, so it must be read straight after this call
        ' and before any other save helper runs.
        SaveVerticleSpreadDetails(sprBorrowing_Sheet1, "NotesBorrowingFY12")
        ' The flag is cleared only on success, so after a failure or a thrown error the form
        ' still counts as changed and closing asks again.
        If blnSaved Then
            blnDataChange = False
            If blnAutoSave Then Exit Sub
            MsgBox("Saved Successfully")
        Else
            If blnAutoSave Then Exit Sub
            MsgBox("Data not Saved")
        End If

ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "frmNotesBorrowing_btnSave_Click")
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Removes this company's rows for strFY and the current report type from the main table and
    ''' from the three detail tables, then blanks all three grids. Each delete is its own command,
    ''' so if one fails, the earlier tables are already emptied, and the handler skips the grid
    ''' clearing.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrPart
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' A closed or broken shared connection is replaced with a new one, not reopened, so
            ' later handlers pick up this new object.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [NotesBorrowingFY12] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
            Dim cmd As New SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmd.ExecuteNonQuery()
            StrSql = "Delete From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmd.ExecuteNonQuery()
            StrSql = "Delete From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmd.ExecuteNonQuery()
            StrSql = "Delete From [NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmd.ExecuteNonQuery()
            ' The grids are blanked only after all four deletes have run without error.
            ClearSpread(sprBorrowing_Sheet1, 0)
            ClearSpread1(sprDetailsOfBorrowings_Sheet1)
            ClearSpread1(sprDetailsofBondsOrDebentures_Sheet1)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            ' Nothing on screen now comes from saved data, so the label that LoadBorrowing shows
            ' after a saved load is hidden.
            lblFillFrom.Visible = False
        End If
ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "frmFixedAsset - btnDelete_Click")
        Resume ExitPart
    End Sub
    ''' <summary>
    ''' Blanks the Text of every column in rows 0 through NonEmptyRowCount minus 1; for example,
    ''' with data in rows 0 to 4, NonEmptyRowCount is 5 and those five rows are blanked. Cell types,
    ''' colours, notes and the row count stay as they are.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As SheetView)
        Dim intSprRow As Integer
        Dim intSprCol As Integer
        For intSprRow = 0 To Spread.NonEmptyRowCount - 1
            For intSprCol = 0 To Spread.ColumnCount - 1
                Spread.Cells(intSprRow, intSprCol).Text = ""
            Next
        Next

    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprBorrowing, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")

    End Sub

    ''' <summary>
    ''' Saves the borrowing details grid under DiscloserFY, which the last details button click set.
    ''' The summary is then opened whether or not the save worked.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfBorrowings_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12]", -1)
        If blnSaved Then
            If Not blnAutoSave Then MsgBox("Saved Successfully")
        Else
            If Not blnAutoSave Then MsgBox("Data not Saved")
        End If
        btnBorrowingSummary_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Replaces one disclosure year's rows in TableNameToSave with the grid's rows, inside one
    ''' transaction. Rows are matched for deletion on strFY, but new rows are written with the FY
    ''' argument, so the two agree only when callers pass strFY. blnSaved is True only after the
    ''' commit.
    ''' </summary>
    Public Sub SaveHoriZontalSpreadDetailsBorrowing(ByRef Spread As SheetView, ByVal FY As String, ByVal FYDetail As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo ErrPart
        Dim daNotesDetail2 As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtNotesDetail As New DataTable
        Dim dr As DataRow
        Dim introwData As Integer
        Dim intcolData As Integer
        Dim strheaderField As String
        Dim sqlBdr As SqlCommandBuilder
        Dim trnSave As SqlTransaction = Nothing
        blnSaved = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' This delete runs before the rows are rebuilt. An error anywhere later in this method
        ' rolls the delete back, so this company's rows for the year are kept, and blnSaved
        ' stays False.
        trnSave = cnDraleTix.BeginTransaction()
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd As New SqlCommand(StrSql, cnDraleTix, trnSave)
        cmd.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()
        ' After the delete, this select finds no rows. It still fills the DataTable with the
        ' table's columns, so NewRow has them, and it gives the command builder a select to derive
        ' the insert from.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " & intNatureOfReport.ToString
        daNotesDetail2 = New SqlDataAdapter(StrSql, cnDraleTix)
        ' ADO.NET refuses a command on a connection with a pending local transaction unless that
        ' command is given the transaction.
        daNotesDetail2.SelectCommand.Transaction = trnSave
        daNotesDetail2.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        daNotesDetail2.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daNotesDetail2.Fill(ds, TableNameToSave)
        dtNotesDetail = ds.Tables(TableNameToSave)

        ' Walks from introw to the last non-empty row; for example, introw 2 with NonEmptyRowCount
        ' 6 visits rows 2 to 5. Rows whose column 1 is grey (224, 224, 224) are not saved.
        For introwData = introw To Spread.NonEmptyRowCount - 1
            If Not Spread.Cells(introwData, 1).BackColor = Color.FromArgb(224, 224, 224) Then
                dr = dtNotesDetail.NewRow
                dr("CompanyID") = intCompanyID
                dr("FY") = FY
                dr("ReportType") = intNatureOfReport
                dr("YearDetail") = FYDetail
                ' Column 0 is never written. Every other column maps to the database column named
                ' in its header Tag, so a header without a Tag raises an error and the whole save
                ' rolls back.
                For intcolData = 1 To Spread.ColumnCount - 1
                    strheaderField = Spread.ColumnHeader.Cells(0, intcolData).Tag.ToString.Trim
                    ' Rich text cells are stored by Value so their content is kept; other cells
                    ' are stored as their displayed Text.
                    If TypeOf (Spread.Cells(introwData, intcolData).CellType) Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                        dr(strheaderField) = Spread.Cells(introwData, intcolData).Value
                    Else
                        dr(strheaderField) = Spread.Cells(introwData, intcolData).Text
                    End If

                Next
                dtNotesDetail.Rows.Add(dr)
            End If
        Next
        sqlBdr = New SqlCommandBuilder
        sqlBdr = New SqlCommandBuilder(daNotesDetail2)
        ' The builder's insert command does not pick up the transaction by itself, so it is
        ' attached before Update inserts each added row.
        daNotesDetail2.InsertCommand = sqlBdr.GetInsertCommand()
        daNotesDetail2.InsertCommand.Transaction = trnSave
        daNotesDetail2.Update(dtNotesDetail)
        trnSave.Commit()
        blnSaved = True
ExitPart:
        Exit Sub
ErrPart:
        ' After a commit or rollback, the transaction's Connection is Nothing, so this check skips
        ' a second rollback.
        If trnSave IsNot Nothing AndAlso trnSave.Connection IsNot Nothing Then trnSave.Rollback()
        LogError(Err.Description, "SaveHoriZontalSpreadDetails")
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' The save prompt appears only when something changed and saving is enabled. The close is
    ''' never cancelled, even if the save fails, and the form's status entry is removed in every
    ''' case.
    ''' </summary>
    Private Sub frmNotesBorrowing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Advancing past the last cell adds one row, so typing can carry on downward without a fixed
    ''' row limit.
    ''' </summary>
    Private Sub sprBorrowing_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBorrowing.Advance
        If e.AdvanceNext Then
            sprBorrowing_Sheet1.RowCount = sprBorrowing_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The clicked row picks the grid: row 3 opens borrowing details and row 6 opens bonds or
    ''' debentures. Column 1 picks strFY and column 2 picks strPreviousYear; any other column leaves
    ''' DiscloserFY as it was. Panel set-up and loading run only while the panel is hidden.
    ''' </summary>
    Private Sub sprBorrowing_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBorrowing.ButtonClicked
        Dim intChooseSheet As Integer = e.Row
        Dim introw As Integer
        Dim intcol As Integer
        Select Case intChooseSheet
            Case 3
                introw = e.Row
                intcol = e.Column
                If intcol = 1 Then
                    DiscloserFY = strFY
                ElseIf intcol = 2 Then
                    DiscloserFY = strPreviousYear
                End If
                If grpDetailsofBorrowings.Visible = False Then
                    grpDetailsofBorrowings.Visible = True
                    grpDetailsofBorrowings.Location = New Point(3, 23)
                    grpDetailsofBorrowings.BringToFront()
                    ' The panel is sized to the main form's width minus 20, with the grid 20
                    ' narrower inside it.
                    grpDetailsofBorrowings.Width = frmMainForm.Width - 20
                    grpDetailsofBorrowings.Height = 500
                    sprDetailsOfBorrowings.Width = grpDetailsofBorrowings.Width - 20
                    grpDetailsofBorrowings.Text = "Details of borrowings For FY : " & DiscloserFY
                    lblFY.Text = DiscloserFY
                    ClearSpread1(sprDetailsOfBorrowings_Sheet1)

                    ' The grid is blanked before loading, so rows left from a previous year can't
                    ' mix with the rows loaded for this one.
                    LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfBorrowings_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12]", -1)
                    ' The summary panel is hidden so it does not sit over the details grid.
                    If grpBorrowingSummary.Visible = True Then
                        grpBorrowingSummary.Visible = False
                    End If
                End If
            Case 6
                ' Jumps past the Exit Sub to the bonds section below; every other row ends at the
                ' Exit Sub.
                GoTo BondsOrdebentures
        End Select
        Exit Sub
BondsOrdebentures:
        introw = e.Row
        intcol = e.Column
        If intcol = 1 Then
            DiscloserFY = strFY
        ElseIf intcol = 2 Then
            DiscloserFY = strPreviousYear
        End If
        If grpDetailsofBondsOrDebentures.Visible = False Then
            grpDetailsofBondsOrDebentures.Visible = True
            grpDetailsofBondsOrDebentures.Location = New Point(3, 23)
            grpDetailsofBondsOrDebentures.Size = New Point(1009, 608)
            sprDetailsofBondsOrDebentures.Width = grpDetailsofBondsOrDebentures.Width - 40
            grpDetailsofBondsOrDebentures.BringToFront()
            grpDetailsofBondsOrDebentures.Text = "Details of bonds or debentures  For FY : " & DiscloserFY
            lblFY.Text = DiscloserFY
            ClearSpread1(sprDetailsofBondsOrDebentures_Sheet1)
            LoadHorizontalSpreadDetailsWithHeader(sprDetailsofBondsOrDebentures_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12]", -1)
        End If
    End Sub
    ''' <summary>
    ''' Loads the bonds or debentures grid for the current DiscloserFY from its table; errors are
    ''' logged and the grid keeps what it had.
    ''' </summary>
    Public Sub LoadDetailsofBondsOrDebentures(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo ErrPart
        LoadHorizontalSpreadDetails(sprDetailsofBondsOrDebentures_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12]")
ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "LoadDetailsofBondsOrDebentures")
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Fills the sheet from introw downward with this company's rows for one disclosure year, in ID
    ''' order. YearDetail is matched on the FY argument and FY on strFY. blnLoadFromSave is True
    ''' only when the loop finishes.
    ''' </summary>
    Public Sub LoadHorizontalSpreadBorrowingDetails(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo ErrPart
        Dim strheaderField As String
        Dim ds As New DataSet
        Dim dtNotesDetail As New DataTable
        Dim dr As DataRow
        Dim introwdata As Integer
        Dim intcolData As Integer
        blnLoadFromSave = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim daNotesDetail2 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        daNotesDetail2.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        daNotesDetail2.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daNotesDetail2.Fill(ds, TableNameToSave)
        dtNotesDetail = ds.Tables(TableNameToSave)
        introwdata = 0
        ' With no stored rows, the sheet is left untouched and blnLoadFromSave stays False.
        If dtNotesDetail.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' A stored row is only used up on a row whose column 0 is not grey. Grey rows are passed
        ' over, so with introw 0 and row 1 grey, stored rows 0 and 1 land in sheet rows 0 and 2.
        While introwdata <= dtNotesDetail.Rows.Count - 1
            If Not Spread.Cells(introw, 0).BackColor = Color.FromArgb(224, 224, 224) Then
                dr = dtNotesDetail.Rows(introwdata)
                If introw > Spread.RowCount - 1 Then Spread.RowCount = introw + 1
                For intcolData = 1 To Spread.ColumnCount - 1
                    ' Cells coloured (224, 224, 224) or (192, 192, 255) keep their current content
                    ' and are not overwritten by stored values.
                    If Not Spread.Cells(introw, intcolData).BackColor = Color.FromArgb(224, 224, 224) _
                        AndAlso Not Spread.Cells(introw, intcolData).BackColor = Color.FromArgb(192, 192, 255) Then
                        strheaderField = Spread.ColumnHeader.Cells(0, intcolData).Tag
                        If TypeOf (Spread.Cells(introw, intcolData).CellType) Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            ' Database nulls are shown as empty text.
                            Spread.Cells(introw, intcolData).Value = IIf(IsDBNull(dr(strheaderField)), "", dr(strheaderField))
                        Else
                            Spread.Cells(introw, intcolData).Text = IIf(IsDBNull(dr(strheaderField)), "", dr(strheaderField))
                        End If
                    End If
                Next
                introwdata = introwdata + 1
            End If
            introw = introw + 1
        End While
        blnLoadFromSave = True
ExitPart:
        Exit Sub
ErrPart:
        ' The failing sheet row and column are shown before the error is logged.
        MessageBox.Show("Row- " & introw & " Col - " & intcolData)
        LogError(Err.Description, "frmNoteBorrowing - LoadHorizontalSpreadBorrowingDetails")
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Any edit marks the form changed. The note text box mirrors the edited cell only when it is a
    ''' PeachPuff cell in column 1 or 2, and is blanked otherwise.
    ''' </summary>
    Private Sub sprBorrowing_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBorrowing.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprBorrowing_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprBorrowing_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprBorrowing_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprBorrowing_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Row -1 is skipped before any cell is read. The row's column 0 Tag keys the rule and
    ''' definition lookups; an empty Tag leaves the previous rule and definition on screen.
    ''' </summary>
    Private Sub sprBorrowing_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBorrowing.EnterCell
        If (e.Row = -1) Then
            Exit Sub
        End If
        Dim strTag As String = ""
        strTag = sprBorrowing_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strTag <> "" Then
            txtRule.Text = LoadRule(strTag, False, "")
            txtDefination.Text = LoadLabelDefination(strTag, False)
        End If
        txtNotetext.Text = ""
        ' Uses the sheet's active cell rather than the event's cell, with the same PeachPuff test
        ' as EditChange.
        Select Case sprBorrowing_Sheet1.ActiveColumnIndex
            Case 1
                If sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, 1).Text
                End If
            Case 2
                If sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes on the cell the footnote box was opened for. Marking the form changed makes
        ' closing prompt to save it.
        sprBorrowing_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Closes the footnote box; the cell's note and the change flag stay as they were.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Removes the note from the cell the footnote box was opened for and marks the form changed.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprBorrowing_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub sprBorrowing_KeyDown(sender As Object, e As KeyEventArgs) Handles sprBorrowing.KeyDown
        Dim row As Integer = sprBorrowing_Sheet1.ActiveRowIndex
        Dim col As Integer = sprBorrowing_Sheet1.ActiveColumnIndex
        ' Escape clears the cell just as Delete does.
        If (e.KeyCode = Keys.[Delete]) Or (e.KeyCode = Keys.Escape) Then
            ' Locked or unselected cells keep their value. Clearing by key marks the data
            ' changed.
            If sprBorrowing_Sheet1.IsSelected(row, col) And Not sprBorrowing_Sheet1.Cells(row, col).Locked Then
                sprBorrowing_Sheet1.Cells(row, col).ResetText()
                blnDataChange = True
            End If
        End If


    End Sub


    ''' <summary>
    ''' Clears the data in columns 1 onward of the filled rows, keeping column 0 and all formatting,
    ''' then reloads the sheet from NotesBorrowingFY12. lblFillFrom then follows blnLoadFromSave as
    ''' the load helper left it.
    ''' </summary>
    Private Sub LoadBorrowing()
        On Error GoTo ErrPart
        sprBorrowing_Sheet1.ClearRange(0, 1, sprBorrowing_Sheet1.NonEmptyRowCount, sprBorrowing_Sheet1.ColumnCount - 1, True)
        LoadVerticleSpreadDetails(sprBorrowing_Sheet1, "NotesBorrowingFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "frmNotesBorrowing_LoadBorrowing")
        Resume ExitPart
    End Sub
End Class
