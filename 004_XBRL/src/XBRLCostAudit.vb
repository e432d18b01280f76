' Saves and loads spreadsheet grids where each column after the first is one database record and
' each row maps to the table column named in its row header's Tag. Both directions filter on the
' same key: company, YearDetail, the global strFY and report type. Saving deletes the existing
' rows for that key and inserts one row per grid column in a single transaction.
' CheckTotalNoOfColumnWithData decides how many columns are written. Loading reads the key in ID
' order into consecutive columns, growing the grid as needed, and LoadExcelData pastes clipboard
' text into single cells.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Partial Module XBRLCostAudit
    ''' <summary>
    ''' Holds the column bound computed by the most recent save; the save loop stops one short of
    ''' it.
    ''' </summary>
    Public intSpreadColumnCount As Integer
    ''' <summary>
    ''' LoadExcelData writes to a cell only while this is True.
    ''' </summary>
    Public CellFill As Boolean = False

#Region "Generic Functions for Spread Data Saving and Loading"
#Region "Vertical Spread Sub Table Data Saving and Loading"
    ''' <summary>
    ''' FYDetail fills YearDetail, while the FY filter and value come from strFY rather than the FY
    ''' argument; intcol is the first grid column saved.
    ''' </summary>
    Public Sub SaveVerticleSpreadSubTableDetail(ByRef Spread As SheetView, ByVal FY As String, ByVal FYDetail As String, ByVal TableNameToSave As String, Optional ByVal intcol As Int32 = 1)
        On Error GoTo L1
        Dim SaveAdapter As SqlDataAdapter
        Dim SaveDataSet As New DataSet
        Dim SaveDataTable As New DataTable
        Dim row As DataRow
        Dim SaveTransaction As SqlTransaction = Nothing

        ' Stays False unless the commit is reached, so callers can tell that a save failed.
        blnSaved = False
        Dim intRow As Integer = 0

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Closing brackets in the table name are doubled so the name stays inside its brackets; a
        ' Nothing FYDetail or strFY is sent as an empty string.
        StrSql = "Delete From [" & TableNameToSave.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        SaveTransaction = cnDraleTix.BeginTransaction()
        Dim DeleteCMD As New SqlCommand(StrSql, cnDraleTix, SaveTransaction)
        DeleteCMD.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        DeleteCMD.Parameters.AddWithValue("@FY", If(strFY, ""))
        DeleteCMD.ExecuteNonQuery()

        ' Runs inside the same transaction after the delete, so it returns no rows and serves only
        ' to give the table its schema and the command builder its source query.
        StrSql = "Select * From [" & TableNameToSave.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        SaveAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        SaveAdapter.SelectCommand.Transaction = SaveTransaction
        SaveAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        SaveAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        SaveAdapter.Fill(SaveDataSet, TableNameToSave)

        SaveDataTable = SaveDataSet.Tables(TableNameToSave)

        intSpreadColumnCount = CheckTotalNoOfColumnWithData(Spread)

        ' Example: intcol 1 and a bound of 4 save columns 1, 2 and 3 as three rows.
        For col = intcol To intSpreadColumnCount - 1
            row = SaveDataTable.NewRow
            row("CompanyID") = intCompanyID
            row("FY") = strFY
            row("ReportType") = intNatureOfReport
            row("YearDetail") = FYDetail
            ' The column header label becomes the record's MemberName.
            row("MemberName") = Spread.ColumnHeader.Columns.Item(col).Label.ToString

            For intRow = 0 To Spread.RowCount - 1
                ' Gray cells are not written, so their database columns get whatever an unset
                ' field holds.
                If Not Spread.Cells(intRow, col).BackColor = Color.FromArgb(224, 224, 224) Then
                    If TypeOf Spread.Cells(intRow, col).CellType Is CellType.RichTextCellType Then
                        ' A blank rich-text cell stores empty text; otherwise its Value is stored
                        ' instead of the plain display text.
                        If Spread.Cells(intRow, col).Text.Trim = "" Then
                            row.Item(Spread.RowHeader.Rows(intRow).Tag) = Spread.Cells(intRow, col).Text.Trim
                        Else
                            row.Item(Spread.RowHeader.Rows(intRow).Tag) = Spread.Cells(intRow, col).Value
                        End If
                    Else
                        row.Item(Spread.RowHeader.Rows(intRow).Tag) = Spread.Cells(intRow, col).Text
                    End If
                End If
            Next
            SaveDataTable.Rows.Add(row)
        Next

        Dim cmdBuilder As New SqlCommandBuilder
        cmdBuilder = New SqlCommandBuilder(SaveAdapter)
        ' Only Added rows exist in the table, so Update issues inserts only, each enlisted in the
        ' transaction.
        SaveAdapter.InsertCommand = cmdBuilder.GetInsertCommand()
        SaveAdapter.InsertCommand.Transaction = SaveTransaction

        SaveAdapter.Update(SaveDataTable)
        SaveTransaction.Commit()

        blnSaved = True

L0:     Exit Sub
L1:     LogError(Err.Description, "SaveVerticalSpreadDetails")
        ' After a commit or rollback the transaction's Connection is Nothing, so this check avoids
        ' rolling back a finished transaction.
        If Not SaveTransaction Is Nothing AndAlso Not SaveTransaction.Connection Is Nothing Then
            SaveTransaction.Rollback()
        End If
        Resume L0
    End Sub

    ''' <summary>
    ''' Checks columns from 1 upward, ignoring column 0, and returns the index of the first column
    ''' whose cells in the first NonEmptyRowCount rows are all "" or "0.000". If no such column
    ''' exists it returns NonEmptyColumnCount, and if NonEmptyColumnCount is 1 or less the loop
    ''' never runs and it returns 0. Example: five non-empty columns with column 3 entirely blank
    ''' returns 3.
    ''' </summary>
    Public Function CheckTotalNoOfColumnWithData(ByRef SpreadForColumnCheck As SheetView) As Integer
        Dim LoopColumn, LoopRow As Integer
        Dim intBlankCount As Integer
        intBlankCount = 0
        For LoopColumn = 1 To SpreadForColumnCheck.NonEmptyColumnCount - 1
            For LoopRow = 0 To SpreadForColumnCheck.NonEmptyRowCount - 1
                If SpreadForColumnCheck.Cells(LoopRow, LoopColumn).Text = "" Or SpreadForColumnCheck.Cells(LoopRow, LoopColumn).Text = "0.000" Then
                    intBlankCount = intBlankCount + 1
                End If
            Next
            If intBlankCount = SpreadForColumnCheck.NonEmptyRowCount Then
                intBlankCount = 0
                CheckTotalNoOfColumnWithData = LoopColumn
                Exit For
            Else
                ' The count is reset per column so blanks do not carry into the next column.
                intBlankCount = 0
                CheckTotalNoOfColumnWithData = SpreadForColumnCheck.NonEmptyColumnCount
            End If
        Next
    End Function

    ''' <summary>
    ''' intCol is the first spread column to fill. Each record, in ID order, fills the next column.
    ''' </summary>
    Public Sub LoadVerticleSpreadSubTableDetail(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal intCol As Int32)
        ' blnLoadFromSave is set True only after every record has been placed, so an empty result
        ' or an error leaves it False.
        On Error GoTo L1

        Dim DataSetToLoadData As New DataSet
        Dim LoadDataTable As New DataTable
        Dim row As DataRow
        Dim Loadadapter As SqlDataAdapter

        blnLoadFromSave = False

        Dim intloop1 As Int16

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From [" & TableNameToSave.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Loadadapter = New SqlDataAdapter(StrSql, cnDraleTix)
        Loadadapter.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        Loadadapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        Loadadapter.Fill(DataSetToLoadData, TableNameToSave)

        LoadDataTable = DataSetToLoadData.Tables(TableNameToSave)

        Dim LoopRow As Integer = 0

        If LoadDataTable.Rows.Count <= 0 Then
            Exit Sub
        End If

        Dim SpreadRow As Integer

        While LoopRow <= LoadDataTable.Rows.Count - 1
            row = LoadDataTable.Rows(LoopRow)
            ' When records outnumber columns, one column is appended and column 1 is copied into
            ' it with formatting. Its width and label come from the previous column, and its text
            ' is then cleared so column 1's values are not shown.
            If intCol > Spread.ColumnCount - 1 Then
                Spread.ColumnCount = Spread.ColumnCount + 1
                Spread.CopyRange(0, 1, 0, Spread.ColumnCount - 1, Spread.RowCount, 1, False)
                Spread.Columns(Spread.ColumnCount - 1).Width = Spread.Columns(Spread.ColumnCount - 2).Width
                Spread.Columns(Spread.ColumnCount - 1).Label = Spread.Columns(Spread.ColumnCount - 2).Label
                For intloop1 = 0 To Spread.RowCount - 1 'clear last column data in spread
                    Spread.Cells(intloop1, Spread.ColumnCount - 1).Text = ""
                Next
            End If

            Dim strColumnName As String
            ' Row 0 is never filled here.
            For SpreadRow = 1 To Spread.RowCount - 1
                ' Gray and light-blue cells are skipped.
                If Not Spread.Cells(SpreadRow, intCol).BackColor = Color.FromArgb(224, 224, 224) Then
                    If Not Spread.Cells(SpreadRow, intCol).BackColor = Color.FromArgb(192, 192, 255) Then
                        strColumnName = Spread.RowHeader.Rows(SpreadRow).Tag.Trim
                        If TypeOf Spread.Cells(SpreadRow, intCol).CellType Is CellType.RichTextCellType Then
                            ' DBNull values become empty strings.
                            Spread.Cells(SpreadRow, intCol).Value = IIf(IsDBNull(row.Item(strColumnName)), "", row.Item(strColumnName))
                        Else
                            Spread.Cells(SpreadRow, intCol).Text = IIf(IsDBNull(row.Item(strColumnName)), "", row.Item(strColumnName))
                        End If
                    End If
                End If
            Next

            LoopRow = LoopRow + 1
            ' Each following record goes into the next column to the right.
            intCol = intCol + 1
        End While
        blnLoadFromSave = True
L0:     Exit Sub
L1:
        ' Shows the current column and spreadsheet row before the error is logged.
        MessageBox.Show("Row- " & intCol & " Col - " & SpreadRow)
        LogError(Err.Description, "LoadHorizontalSpreadDetails")
        Resume L0
    End Sub
    Public Sub LoadExcelData(ByRef Spread As SheetView, ByVal introw As Int32, ByVal intcol As Int32)
        On Error GoTo L1
        ' Only unlocked cells take the clipboard text.
        If Not Spread.Cells(introw, intcol).Locked And CellFill = True Then
            ' Rich-text cells receive the text through Value, other cells through Text.
            If TypeOf Spread.Cells(introw, intcol).CellType Is CellType.RichTextCellType Then
                Spread.Cells(introw, intcol).Value = IIf(IsDBNull(Clipboard.GetText), "", Clipboard.GetText)
            Else
                Spread.Cells(introw, intcol).Text = IIf(IsDBNull(Clipboard.GetText), "", Clipboard.GetText)
            End If
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "LoadExcelDataFromFile")
        Resume L0
    End Sub
#End Region
#End Region

End Module
