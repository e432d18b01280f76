' Saves FarPoint Spread sheets into SQL Server tables and loads them back. The rows are keyed by
' company, financial year and report type, and horizontal layouts also use a year-detail value.
' Each save replaces every row for its key inside one transaction. It deletes those rows, reads
' the now-empty result only to get the table's columns, builds one DataRow per sheet row from
' cells or column-header Tags, and lets a SqlCommandBuilder insert them before committing. The
' load routine reads the same key back ordered by ID and writes the values into visible sheet
' rows, matching some tables' rows to sheet rows by member name. All routines share the module's
' connection, company, year and report-type fields, which callers must set first, and report
' success only through blnSaved or blnLoadFromSave.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Color
Module DRALETIX

    ''' <summary>
    ''' Reset to False at the start of each load and set True only after
    ''' LoadHorizontalSpreadDetailsWithHeader found saved rows and placed every one of them.
    ''' </summary>
    Public blnLoadFromSave As Boolean
    ''' <summary>
    ''' Reset to False at the start of every save and set True only after that save's transaction
    ''' commits; the save routines report failure no other way.
    ''' </summary>
    Public blnSaved As Boolean
    ''' <summary>
    ''' Report type used to filter every delete and read, and stored as each saved row's ReportType.
    ''' </summary>
    Public intNatureOfReport As Byte
    ''' <summary>
    ''' Stored in each row's FY column and used in every filter; the load also compares it with
    ''' "FY14" to pick which table list it matches by name.
    ''' </summary>
    Public strFY As String
    ''' <summary>
    ''' Company key used in every filter and stored in each saved row.
    ''' </summary>
    Public intCompanyID As Integer
    ''' <summary>
    ''' Shared scratch for the SQL text each routine builds; every call overwrites it.
    ''' </summary>
    Public StrSql As String
    ''' <summary>
    ''' Shared connection. Each routine reopens it from strRegConnectionString when it is Closed or
    ''' Broken, and the saves start their transactions on it.
    ''' </summary>
    Public cnDraleTix As SqlConnection
    Public strRegConnectionString As String

    ''' <summary>
    ''' Copies a sheet whose cells carry their destination column names in Tag. The FY argument is
    ''' stored in YearDetail and the module's strFY goes to FY, so saving one YearDetail leaves rows
    ''' with other YearDetail values untouched.
    ''' </summary>
    Sub SaveHoriZontalSpreadDetails(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String)
        On Error GoTo L1
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim NewRow As DataRow
        Dim RowCount As Integer, ColCount As Integer

        blnSaved = False

        ' The connection is reopened only when Closed or Broken, and cnDraleTix must already be
        ' assigned because its State is read before any new connection is made.
        If cnDraleTix.State = ConnectionState.Closed Or _
                cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Deletes every row for this company, YearDetail, FY and report type, so the insert below
        ' replaces the set rather than appending to it. A Nothing FY is sent as an empty string.
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                    & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        ' The delete, the schema read and the insert all share tr, so a failure at any step leaves
        ' the previous rows in place after rollback.
        Dim tr As SqlTransaction = cnDraleTix.BeginTransaction()
        cmd = New SqlCommand(StrSql, cnDraleTix, tr)
        cmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        ' The same filter now matches nothing, because the delete is visible inside the
        ' transaction; the fill only gives dt the table's columns for NewRow and for the command
        ' builder.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                  & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))

        ' The select must be enlisted in tr because SqlClient refuses commands on a connection
        ' that has a pending local transaction, and the command builder re-runs this select to
        ' read the schema.
        da.SelectCommand.Transaction = tr
        da.Fill(ds, TableNameToSave)

        dt = ds.Tables(TableNameToSave)

        ' One database row is inserted per non-empty sheet row, even when every cell in it is
        ' skipped. With NonEmptyRowCount 3 and row 1 entirely grey, three rows are inserted, and
        ' the middle one holds only the four key columns.
        For RowCount = 0 To Spread.NonEmptyRowCount - 1

            NewRow = dt.NewRow()
            NewRow("CompanyID") = intCompanyID
            NewRow("FY") = strFY
            NewRow("YearDetail") = FY
            NewRow("ReportType") = intNatureOfReport

            For ColCount = 0 To Spread.ColumnCount - 1

                ' Grey (224,224,224) cells contribute nothing.
                If (Spread.Cells(RowCount, ColCount).BackColor <> Color.FromArgb(224, 224, 224)) Then

                    ' A lavender (192,192,255) cell stores no value of its own. It only makes the
                    ' row take MemberName from column 0's Tag, whichever column the lavender cell
                    ' is in.
                    If (Spread.Cells(RowCount, ColCount).BackColor <> Color.FromArgb(192, 192, 255)) Then

                        ' Each remaining cell's Tag names the destination column. Rich-text cells
                        ' store Value when they hold text and an empty string when blank, and
                        ' other cell types store their untrimmed Text.
                        If TypeOf Spread.Cells(RowCount, ColCount).CellType Is RichTextCellType Then

                            If Spread.Cells(RowCount, ColCount).Text.Trim = "" Then
                                NewRow.Item(Spread.Cells(RowCount, ColCount).Tag) = Spread.Cells(RowCount, ColCount).Text.Trim
                            Else
                                NewRow.Item(Spread.Cells(RowCount, ColCount).Tag) = Spread.Cells(RowCount, ColCount).Value
                            End If
                        Else
                            NewRow.Item(Spread.Cells(RowCount, ColCount).Tag) = Spread.Cells(RowCount, ColCount).Text
                        End If
                    Else
                        NewRow("MemberName") = Trim(Spread.Cells(RowCount, 0).Tag)
                    End If
                End If
            Next
            dt.Rows.Add(NewRow)
        Next


        Dim builder As SqlCommandBuilder = New SqlCommandBuilder()
        ' The builder bound to da derives the INSERT from the select's column metadata. da.Update
        ' then inserts every row of dt, since each one was added here and is in the Added state.
        builder = New SqlCommandBuilder(da)
        da.InsertCommand = builder.GetInsertCommand()
        da.InsertCommand.Transaction = tr
        da.Update(dt)
        tr.Commit()
        blnSaved = True
L0:
        Exit Sub
L1:
        ' Errors are logged under this method's name and the method returns normally. Callers
        ' learn of a failure only through blnSaved. Any delete already run is rolled back.
        Call LogError(Err.Description, "SaveHoriZontalSpreadDetails")
        ' The guard covers errors raised before BeginTransaction, when tr is still Nothing, and a
        ' transaction that has already finished, whose Connection is Nothing.
        If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Does the same replace-all save as SaveHoriZontalSpreadDetails, but destination columns come
    ''' from column-header Tags instead of cell Tags. Hidden rows, hidden columns and button columns
    ''' are left out. MemberNameCol, when not -1, names the column whose trimmed text becomes
    ''' MemberName.
    ''' </summary>
    Sub SaveHoriZontalSpreadDetailsWithHeader(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, Optional ByVal MemberNameCol As Integer = -1)
        On Error GoTo L1
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim NewRow As DataRow
        Dim RowCount As Integer, ColCount As Integer

        blnSaved = False

        If cnDraleTix.State = ConnectionState.Closed Or _
                cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                    & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim tr As SqlTransaction = cnDraleTix.BeginTransaction()
        cmd = New SqlCommand(StrSql, cnDraleTix, tr)
        cmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                  & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))

        da.SelectCommand.Transaction = tr
        da.Fill(ds, TableNameToSave)

        dt = ds.Tables(TableNameToSave)

        For RowCount = 0 To Spread.NonEmptyRowCount - 1
            ' Hidden rows produce no database row. LoadHorizontalSpreadDetailsWithHeader also
            ' skips hidden rows, so saved rows map back in order only when the same rows are
            ' hidden at load time.
            If Spread.RowHeader.Rows(RowCount).Visible Then
                NewRow = dt.NewRow()
                NewRow("CompanyID") = intCompanyID
                NewRow("FY") = strFY
                NewRow("YearDetail") = FY
                NewRow("ReportType") = intNatureOfReport

                For ColCount = 0 To Spread.ColumnCount - 1

                    ' A cell is used only if its column is visible, its column is not a button
                    ' column and the cell itself is not grey (224,224,224).
                    If (Spread.ColumnHeader.Columns(ColCount).Visible AndAlso _
                        Not TypeOf Spread.Columns.Get(ColCount).CellType Is ButtonCellType AndAlso _
                        Spread.Cells(RowCount, ColCount).BackColor <> Color.FromArgb(224, 224, 224)) Then

                        ' Here the lavender test reads the column's BackColor, not the cell's as
                        ' in SaveHoriZontalSpreadDetails.
                        If (Spread.Columns.Get(ColCount).BackColor <> Color.FromArgb(192, 192, 255)) Then

                            ' MemberNameCol is tested before the cell type, so that column is
                            ' saved as MemberName even if it is rich text; the default -1 matches
                            ' no column.
                            If ColCount = MemberNameCol Then
                                NewRow("MemberName") = Trim(Spread.Cells(RowCount, ColCount).Text)
                            ElseIf TypeOf Spread.Columns.Get(ColCount).CellType Is RichTextCellType Then

                                If Spread.Cells(RowCount, ColCount).Text.Trim = "" Then
                                    NewRow.Item(Spread.ColumnHeader.Columns(ColCount).Tag) = Spread.Cells(RowCount, ColCount).Text.Trim
                                Else
                                    NewRow.Item(Spread.ColumnHeader.Columns(ColCount).Tag) = Spread.Cells(RowCount, ColCount).Value
                                End If
                            Else
                                ' Non-rich-text values are trimmed here, unlike in
                                ' SaveHoriZontalSpreadDetails.
                                NewRow.Item(Spread.ColumnHeader.Columns(ColCount).Tag) = Spread.Cells(RowCount, ColCount).Text.Trim
                            End If
                        Else
                            ' Trim turns a missing Tag into an empty string, which equals Nothing
                            ' in VB string comparison, so a cell with a missing or blank Tag
                            ' supplies its trimmed Text instead.
                            If Trim(Spread.Cells(RowCount, ColCount).Tag) = Nothing Then
                                NewRow("MemberName") = Trim(Spread.Cells(RowCount, ColCount).Text)
                            Else
                                NewRow("MemberName") = Trim(Spread.Cells(RowCount, ColCount).Tag)
                            End If
                        End If
                    End If
                Next
                dt.Rows.Add(NewRow)
            End If
        Next

        Dim builder As SqlCommandBuilder = New SqlCommandBuilder()
        builder = New SqlCommandBuilder(da)
        da.InsertCommand = builder.GetInsertCommand()
        da.InsertCommand.Transaction = tr
        da.Update(dt)
        tr.Commit()
        blnSaved = True
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "SaveHoriZontalSpreadDetailsWithHeader")
        If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Reverses SaveHoriZontalSpreadDetailsWithHeader: it reads the rows for this key ordered by ID
    ''' and writes each one into the next suitable visible sheet row, growing the sheet when the
    ''' data outruns it.
    ''' </summary>
    Sub LoadHorizontalSpreadDetailsWithHeader(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, Optional ByVal MemberNameCol As Integer = -1)
        On Error GoTo L1
        Dim NewRow As DataRow
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim RowCount As Integer, ColCount As Integer, i As Integer, Tag As String

        ' RowCount is the sheet cursor and i the data cursor. They advance separately because
        ' hidden or non-matching sheet rows are passed over without consuming a data row.
        RowCount = 0
        ColCount = 0

        blnLoadFromSave = False

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' No transaction is used here, so the read sees whatever was last committed.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                  & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"

        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)

        ' With no saved rows the sheet is left untouched and blnLoadFromSave stays False.
        If dt.Rows.Count <= 0 Then Exit Sub

        For i = 0 To dt.Rows.Count - 1
            NewRow = dt.Rows(i)

            ' Each pass examines one sheet row, and the loop exits only after a visible row has
            ' been filled, so no data row is dropped.
            While (1 = 1)
                ' Adds one row at a time once the cursor reaches the sheet's end, so data beyond
                ' the laid-out rows still gets a place.
                If RowCount = Spread.RowCount Then
                    Spread.RowCount = Spread.RowCount + 1
                End If

                ' A plain string comparison picks the table list; for example, "FY15" takes this
                ' branch and "FY13" takes the Else branch.
                If DRALETIX.strFY >= "FY14" Then
                    'condition for  NotesReservesAndSurplusFY12 table
                    If TableNameToSave = "[Notes ResurveAndSurplus - ChangesInReserveFY12]" And i < 27 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        ' When no sheet row matches, the cursor runs past the end and the sheet
                        ' grows by rows with no Tag, so the data lands in the first added row.
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for  NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12 table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfGoodsPurchasedFY12  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfWorkInProgressFY12  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfWorkInProgressFY12" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]" table
                    ElseIf TableNameToSave = "[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]" And i < 27 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        ' For this table and the subclassification tables the key is column 0's
                        ' displayed Text rather than its Tag, although the Tag must still be
                        ' non-empty for matching to apply.
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesOtherProvisionDiscloserFY12  table
                    ElseIf TableNameToSave = "NotesOtherProvisionDiscloserFY12" And i < 9 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesOtherProvisionContingentLiabilitiesFY12  table
                    ElseIf TableNameToSave = "NotesOtherProvisionContingentLiabilitiesFY12" And i < 34 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for DisclosureOfNumberAndWeightedAverageExerciseFY12  table
                    ElseIf TableNameToSave = "DisclosureOfNumberAndWeightedAverageExerciseFY12" And i < 7 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12 table
                    ElseIf TableNameToSave = "[NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12]" And i < 4 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesSubclassificationFY12-DetailsTradeReceivablesFY12 table
                    ElseIf TableNameToSave = "[NotesSubclassificationFY12-DetailsTradeReceivablesFY12]" And i < 4 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[NotesSubclassificationFY12-DetailsInventoriesFY12]" table
                    ElseIf TableNameToSave = "[NotesSubclassificationFY12-DetailsInventoriesFY12]" And i < 13 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[DisclosureOfNumberAndWeightedAverageExerciseFY12]" table
                    ElseIf TableNameToSave = "[DisclosureOfNumberAndWeightedAverageExerciseFY12]" And i < 7 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                    End If
                Else
                    'condition for  NotesReservesAndSurplusFY11 table
                    If TableNameToSave = "NotesReservesAndSurplusFY11" And i < 27 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for  NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY11 table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY11" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfGoodsPurchasedFY11  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY11" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfWorkInProgressFY11  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfWorkInProgressFY11" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY11  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY11" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY11  table
                    ElseIf TableNameToSave = "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY11" And i < 20 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]" table
                    ElseIf TableNameToSave = "[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]" And i < 27 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesOtherProvisionDiscloserFY11  table
                    ElseIf TableNameToSave = "NotesOtherProvisionDiscloserFY11" And i < 9 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for NotesOtherProvisionContingentLiabilitiesFY11  table
                    ElseIf TableNameToSave = "NotesOtherProvisionContingentLiabilitiesFY11" And i < 34 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for DisclosureOfNumberAndWeightedAverageExerciseFY11  table
                    ElseIf TableNameToSave = "DisclosureOfNumberAndWeightedAverageExerciseFY11" And i < 7 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If CStr(Spread.Cells.Item(RowCount, 0).Tag).Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[NotesSubclassificationFY11-DetailsLongTermTradeReceivablesFY11]" table
                    ElseIf TableNameToSave = "[NotesSubclassificationFY11-DetailsLongTermTradeReceivablesFY11]" And i < 4 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[NotesSubclassificationFY11-DetailsTradeReceivablesFY11]" table
                    ElseIf TableNameToSave = "[NotesSubclassificationFY11-DetailsTradeReceivablesFY11]" And i < 4 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If

                        'condition for "[NotesSubclassificationFY11-DetailsInventoriesFY11]" table
                    ElseIf TableNameToSave = "[NotesSubclassificationFY11-DetailsInventoriesFY11]" And i < 13 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                        'condition for "[DisclosureOfNumberAndWeightedAverageExerciseFY11]" table
                    ElseIf TableNameToSave = "[DisclosureOfNumberAndWeightedAverageExerciseFY11]" And i < 7 And CStr(Spread.Cells.Item(RowCount, 0).Tag) <> Nothing Then
                        If Spread.Cells.Item(RowCount, 0).Text.Trim() <> NewRow.Item("MemberName").ToString() Then
                            RowCount += 1
                            Continue While
                        End If
                    End If
                End If

                ' A hidden sheet row is skipped without consuming the data row, mirroring the
                ' save, which wrote no row for it.
                If Spread.RowHeader.Rows(RowCount).Visible Then
                    For ColCount = 0 To Spread.ColumnCount - 1

                        ' Uses the same column filter as the save, so each value returns to the
                        ' column it was read from.
                        If (Spread.ColumnHeader.Columns(ColCount).Visible AndAlso _
                            Not TypeOf Spread.Columns.Get(ColCount).CellType Is ButtonCellType AndAlso _
                            Spread.Cells(RowCount, ColCount).BackColor <> Color.FromArgb(224, 224, 224)) Then

                            If Spread.Columns.Get(ColCount).BackColor <> Color.FromArgb(192, 192, 255) Then

                                If ColCount = MemberNameCol Then
                                    ' DBNull becomes an empty string. MemberNameCol receives
                                    ' MemberName, and every other column reads the field named by
                                    ' its header Tag.
                                    Spread.Cells(RowCount, ColCount).Text = IIf(IsDBNull(NewRow("MemberName")), "", NewRow("MemberName"))
                                Else
                                    Tag = CStr(Spread.ColumnHeader.Columns(ColCount).Tag).Trim
                                    If TypeOf Spread.Columns.Get(ColCount).CellType Is RichTextCellType Then
                                        ' Rich-text columns are set through Value and other
                                        ' columns through Text, matching how the save read them.
                                        Spread.Cells(RowCount, ColCount).Value = IIf(IsDBNull(NewRow(Tag)), "", NewRow(Tag))
                                    Else
                                        Spread.Cells(RowCount, ColCount).Text = IIf(IsDBNull(NewRow(Tag)), "", NewRow(Tag))
                                    End If
                                End If
                            End If
                        End If
                    Next
                    ' Moves past the filled row and leaves the While so the next data row starts
                    ' from the following sheet row.
                    RowCount += 1
                    Exit While
                Else
                    RowCount += 1
                End If
            End While
        Next

        blnLoadFromSave = True
L0:
        Exit Sub
L1:
        ' The error is logged and swallowed. Rows already written to the sheet stay there, and
        ' blnLoadFromSave stays False.
        Call LogError(Err.Description, "LoadHorizontalSpreadDetailsWithHeader")
        Resume L0
    End Sub

    ''' <summary>
    ''' Saves a sheet with two values per line. Column 0's Tag names the element, column 1 holds the
    ''' current-year amount and column 2 the prior-year amount, and each amount cell's note is saved
    ''' as its footnote. Rows are keyed by company, FY and report type only, with no YearDetail.
    ''' </summary>
    Sub SaveVerticleSpreadDetails(ByRef Spread As SheetView, ByVal TableNameToSave As String)
        On Error GoTo L1
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim NewRow As DataRow
        Dim RowCount As Integer

        blnSaved = False

        If cnDraleTix.State = ConnectionState.Closed Or _
                cnDraleTix.State = ConnectionState.Broken Then

            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Deletes the whole company, FY and report-type set before inserting, inside the
        ' transaction started on the next line.
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                   & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim tr As SqlTransaction = cnDraleTix.BeginTransaction()
        cmd = New SqlCommand(StrSql, cnDraleTix, tr)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        ' Returns no rows after the delete in the same transaction; it only supplies dt's schema
        ' and the insert command.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & "" _
                 & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Transaction = tr
        da.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)

        For RowCount = 0 To Spread.NonEmptyRowCount - 1

            ' Rows whose column 1 cell is grey are not saved, and every other non-empty row is
            ' saved even when its amounts are empty.
            If Spread.Cells(RowCount, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                NewRow = dt.NewRow()
                NewRow("CompanyID") = intCompanyID
                NewRow("FY") = strFY
                ' The trimmed Tag of column 0 becomes the ElementName key, so that Tag must hold a
                ' string.
                NewRow("ElementName") = Spread.Cells(RowCount, 0).Tag.Trim()

                ' Column 1's cell type decides how both amounts are read, so column 2 is treated
                ' as rich text whenever column 1 is.
                If TypeOf Spread.Cells(RowCount, 1).CellType Is RichTextCellType Then
                    If Spread.Cells(RowCount, 1).Text.Trim = "" Then
                        ' For the auditors' report table, a blank first row takes its content from
                        ' the Rtf of rtxtDisclosure on FrmDisclosuresAuditorsReport, or an empty
                        ' string when that Rtf is Nothing.
                        If TableNameToSave = "[DisclosuresAuditorsReport]" And RowCount = 0 Then
                            NewRow("CYAmount") = IIf(FrmDisclosuresAuditorsReport.rtxtDisclosure.Rtf IsNot Nothing, FrmDisclosuresAuditorsReport.rtxtDisclosure.Rtf, "")
                        Else
                            NewRow("CYAmount") = Spread.Cells(RowCount, 1).Text.Trim
                        End If
                    Else
                        NewRow("CYAmount") = Spread.Cells(RowCount, 1).Value
                    End If

                    ' Example: a blank column 1 and a column 2 holding text give CYAmount "" and
                    ' PYAmount column 2's Value.
                    If Spread.Cells(RowCount, 2).Text.Trim = "" Then
                        NewRow("PYAmount") = Spread.Cells(RowCount, 2).Text.Trim
                    Else
                        NewRow("PYAmount") = Spread.Cells(RowCount, 2).Value
                    End If
                Else
                    ' Non-rich-text amounts are stored as their untrimmed display Text.
                    NewRow("CYAmount") = Spread.Cells(RowCount, 1).Text
                    NewRow("PYAmount") = Spread.Cells(RowCount, 2).Text
                End If

                NewRow("ReportType") = intNatureOfReport

                NewRow("FootNotesCY") = Spread.Cells(RowCount, 1).Note
                NewRow("FootNotesPY") = Spread.Cells(RowCount, 2).Note
                dt.Rows.Add(NewRow)
            End If
        Next


        Dim builder As SqlCommandBuilder = New SqlCommandBuilder()
        ' As in the other saves, the builder derives the INSERT from the select, and Update
        ' inserts every Added row of dt inside tr.
        builder = New SqlCommandBuilder(da)
        da.InsertCommand = builder.GetInsertCommand()
        da.InsertCommand.Transaction = tr
        da.Update(dt)
        ' blnSaved becomes True only after the commit. On error the handler logs the message,
        ' rolls back the delete and leaves blnSaved False.
        tr.Commit()
        blnSaved = True
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "SaveVerticleSpreadDetails")
        If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
        Resume L0
    End Sub
End Module
