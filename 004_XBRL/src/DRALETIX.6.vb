' Moves tabular report data between FarPoint spread sheets and SQL Server tables for the company,
' report type and financial year held in module state. Loading reads saved rows in ID order into
' the sheet from a start row. Saving deletes the matching rows and inserts one row per unshaded
' sheet row, all in one transaction. Both depend on each data cell's Tag naming its database
' column. Every database routine reopens the shared connection cnDraleTix when it is closed or
' broken, and Load and Save report success only through blnLoadFromSave and blnSaved.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Module DRALETIX
    ''' <summary>
    ''' Fills the sheet from TableNameToSave starting at row introw, so rows above it such as
    ''' headings are left alone.
    ''' </summary>
    Sub LoadHorizontalSpreadDetails1(ByRef Spread As SheetView, ByVal FY As String, _
                                    ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo Error_Renamed

        Dim dsHoriZontalDetails As New DataSet
        Dim dtHoriZontalDetails As New DataTable
        Dim daHorizontalDetails As SqlClient.SqlDataAdapter
        Dim Row As DataRow
        Dim strColumnName As String
        Dim j As Integer, i As Integer


        ' Stays False on an empty result or any error, since both leave before the flag is set at
        ' the end.
        blnLoadFromSave = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & _
                        " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        daHorizontalDetails = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' The FY argument filters the YearDetail column while the module's strFY filters the FY
        ' column; a Nothing value becomes an empty string.
        daHorizontalDetails.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        daHorizontalDetails.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daHorizontalDetails.Fill(dsHoriZontalDetails, TableNameToSave)

        dtHoriZontalDetails = dsHoriZontalDetails.Tables(TableNameToSave)
        i = 0
        If dtHoriZontalDetails.Rows.Count <= 0 Then Exit Sub
        ' i counts data rows and introw counts sheet rows, so a grey row is stepped over without
        ' using up a data row. For example, with introw 3, row 4 grey and two data rows, rows 3
        ' and 5 are filled.
        Do While i <= dtHoriZontalDetails.Rows.Count - 1
            ' Grey shading in column 0 marks a row that holds no data, such as a heading.
            If Spread.Cells(introw, 0).BackColor <> Color.FromArgb(224, 224, 224) Then
                Row = dtHoriZontalDetails.Rows(i)
                ' When the data outruns the sheet, a row is added and the previous row's Tags are
                ' copied, so the column mapping carries on.
                If introw > Spread.RowCount - 1 Then
                    Spread.RowCount = Spread.RowCount + 1
                    For k As Integer = 0 To Spread.ColumnCount - 1
                        Spread.Cells(Spread.RowCount - 1, k).Tag = Trim(Spread.Cells(Spread.RowCount - 2, k).Tag)
                    Next
                End If

                For j = 1 To Spread.ColumnCount - 1
                    ' Cells shaded grey or lavender are skipped one at a time, even inside a data
                    ' row.
                    If Spread.Cells(introw, j).BackColor <> Color.FromArgb(224, 224, 224) AndAlso Spread.Cells(introw, j).BackColor <> Color.FromArgb(192, 192, 255) Then
                        strColumnName = Spread.Cells(introw, j).Tag.Trim
                        ' Rich text cells take Value so their formatting is kept; other cells take
                        ' plain Text.
                        If TypeOf Spread.Cells(introw, j).CellType Is CellType.RichTextCellType Then
                            Spread.Cells(introw, j).Value = IIf(IsDBNull(Row(strColumnName)) = True, "", Row(strColumnName))
                        Else
                            Spread.Cells(introw, j).Text = IIf(IsDBNull(Row(strColumnName)) = True, "", Row(strColumnName))
                        End If
                    End If
                Next
                i = i + 1
            End If

            introw = introw + 1
        Loop

        blnLoadFromSave = True
L0:
        Exit Sub
Error_Renamed:
        ' Shows the sheet row and the last column index tried, which points to the cell whose Tag
        ' did not match a column.
        MessageBox.Show("Row- " & introw & " Col - " & j)
        Call LogError(Err.Description, "LoadHorizontalSpreadDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Replaces the saved rows for this company, FYDetail and report type with the sheet's rows
    ''' from introw down.
    ''' </summary>
    Sub SaveHoriZontalSpreadDetails1(ByRef Spread As SheetView, ByVal FY As String, ByVal FYDetail As String, _
                                     ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo Error_Renamed

        Dim dsHoriZontalDetails As New DataSet
        Dim dtHoriZontalDetails As New DataTable
        Dim daHorizontalDetails As SqlClient.SqlDataAdapter
        Dim cmbHoriZontalDetails As SqlCommandBuilder
        Dim tran As SqlClient.SqlTransaction = Nothing
        Dim Row As DataRow
        Dim i As Integer, j As Integer

        blnSaved = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Every existing row for this company, year detail, FY and report type is removed first,
        ' so a save replaces the data rather than merging with it. If a later step fails, the
        ' delete is rolled back and blnSaved stays False.
        tran = cnDraleTix.BeginTransaction()
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & _
                     " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim delCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        delCmd.Transaction = tran
        delCmd.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        delCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        delCmd.ExecuteNonQuery()


        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & _
                    " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        daHorizontalDetails = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daHorizontalDetails.SelectCommand.Transaction = tran
        daHorizontalDetails.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        daHorizontalDetails.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daHorizontalDetails.Fill(dsHoriZontalDetails, TableNameToSave)

        dtHoriZontalDetails = dsHoriZontalDetails.Tables(TableNameToSave)
        For i = introw To Spread.NonEmptyRowCount - 1
            ' Here the grey check reads column 1, while loading checks column 0.
            If Spread.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                Row = dtHoriZontalDetails.NewRow
                Row("CompanyID") = intCompanyID
                Row("FY") = FY
                Row("ReportType") = intNatureOfReport
                Row("YearDetail") = FYDetail

                ' Column 0 holds the member label and goes to MemberName; columns 1 and up map
                ' through their Tags.
                Row("MemberName") = Spread.Cells(i, 0).Text.Trim
                For j = 1 To Spread.ColumnCount - 1
                    If TypeOf Spread.Cells(i, j).CellType Is CellType.RichTextCellType Then
                        ' A blank rich text cell is stored as an empty string instead of its
                        ' Value.
                        If Spread.Cells(i, j).Text.Trim = "" Then
                            Row.Item(Spread.Cells(i, j).Tag) = Spread.Cells(i, j).Text.Trim
                        Else
                            Row.Item(Spread.Cells(i, j).Tag) = Spread.Cells(i, j).Value
                        End If
                    Else
                        Row.Item(Spread.Cells(i, j).Tag) = Spread.Cells(i, j).Text
                    End If
                Next
                dtHoriZontalDetails.Rows.Add(Row)
            End If
        Next i

        ' The command builder derives the INSERT from the SELECT above. After the delete, that
        ' SELECT returns no rows inside the transaction, so Update only inserts the new rows.
        cmbHoriZontalDetails = New SqlClient.SqlCommandBuilder(daHorizontalDetails)
        daHorizontalDetails.InsertCommand = cmbHoriZontalDetails.GetInsertCommand()
        ' The connection has an open transaction, so each command run on it must be enlisted in
        ' that transaction.
        daHorizontalDetails.InsertCommand.Transaction = tran
        daHorizontalDetails.Update(dtHoriZontalDetails)
        tran.Commit()

        blnSaved = True
L0:
        Exit Sub
Error_Renamed:
        Call LogError(Err.Description, "SaveHoriZontalSpreadDetails")
        ' Connection becomes Nothing once the transaction has been committed or rolled back, so
        ' this avoids a second rollback.
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Rolls back a transaction that is still open. A failed rollback is passed over, or logged
    ''' under strProcName when one is given.
    ''' </summary>
    Public Sub RollbackTransaction(ByVal trn As SqlTransaction, Optional ByVal strProcName As String = "")
        Try
            If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        Catch ex As Exception
            If strProcName <> "" Then LogError(ex.Message, strProcName)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks columns 1 and up from row k down to the last non-empty row, keeping the labels in
    ''' column 0.
    ''' </summary>
    Public Sub ClearSpread(ByRef Spread As SheetView, Optional ByVal k As Integer = 0)
        Dim i As Integer, j As Integer
        For i = k To Spread.NonEmptyRowCount - 1
            For j = 1 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Asks the user to confirm, deletes the saved rows for the current company, year detail and
    ''' report type, then blanks the sheet.
    ''' </summary>
    Sub DeleteTableDetails(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Error_Renamed
        If MsgBox("Do you want to delete Table Details", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The table name is bracketed here, and FY again filters YearDetail while strFY filters
        ' FY, as when loading.
        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString
        Dim delCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        delCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        delCmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        delCmd.ExecuteNonQuery()

        Dim i As Integer, j As Integer
        ' Every row from 0 is blanked, but only in visible columns from StartColumn onward.
        For i = 0 To Spread.NonEmptyRowCount - 1
            For j = StartColumn To Spread.NonEmptyColumnCount - 1
                If Spread.Columns.Get(j).Visible = True Then
                    Spread.Cells(i, j).Text = ""
                End If
            Next
        Next
        ' Not reached on an error, which is logged and leaves without a message to the user.
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
L0:
        Exit Sub
Error_Renamed:
        Call LogError(Err.Description, "DRALETIX-DeleteTableDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Caches in dtGreaterThanZero the element names whose rule reads greater than or equal to
    ''' zero.
    ''' </summary>
    Sub LoadGreaterThanZeroElement()

        On Error GoTo Error_Renamed

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Upper makes the match case-insensitive; with no wildcards, Like behaves as an equality
        ' test.
        StrSql = "Select ElementName from BusinessRuleFY12 Where Upper(BusinessRule) Like 'SHOULD BE GREATER THAN OR EQUAl TO ZERO'"
        daGreaterThanZero = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' Clearing first stops repeated calls from appending duplicate names to the cached table.
        dsGreaterThanZero.Clear()
        dtGreaterThanZero.Clear()
        daGreaterThanZero.Fill(dsGreaterThanZero, "GreaterThanZero")
        dtGreaterThanZero = dsGreaterThanZero.Tables("GreaterThanZero")

L0:
        Exit Sub
Error_Renamed:
        Call LogError(Err.Description, "frmGennerateInstanceDocument - LoadGreaterThanZeroElement")
        Resume L0
    End Sub


End Module
