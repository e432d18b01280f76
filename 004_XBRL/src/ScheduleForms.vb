Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

''' <summary>
''' What the entity-list schedule forms (related party, associates, joint ventures, subsidiaries,
''' consolidation, amalgamation, cost related party transactions) share. Each of their grids holds
''' one row per entity and is saved to its own table under the company, FY, report type and year
''' detail; each column header's Tag names the table column (DRALETIX's ...WithHeader routines).
''' </summary>
Module ScheduleForms

    ''' <summary>
    ''' Blanks the text of every filled row, labels included.
    ''' </summary>
    Sub ClearScheduleGrid(ByRef Spread As SheetView)
        Dim intRow, intCol As Integer
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intCol = 0 To Spread.ColumnCount - 1
                Spread.Cells(intRow, intCol).Text = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fills each grid from its table for the year detail FY. True when any saved row was found.
    ''' </summary>
    Function LoadScheduleGrids(ByVal FY As String, ByVal Sheets() As SheetView, ByVal Tables() As String) As Boolean
        Dim blnAnyLoaded As Boolean = False
        For i As Integer = 0 To Sheets.Length - 1
            ClearScheduleGrid(Sheets(i))
            LoadHorizontalSpreadDetailsWithHeader(Sheets(i), FY, "[" & Tables(i) & "]", -1)
            blnAnyLoaded = blnAnyLoaded Or blnLoadFromSave
        Next
        Return blnAnyLoaded
    End Function

    ''' <summary>
    ''' Saves each grid to its table for the year detail FY. True when every save went through.
    ''' </summary>
    Function SaveScheduleGrids(ByVal FY As String, ByVal Sheets() As SheetView, ByVal Tables() As String) As Boolean
        Dim blnAllSaved As Boolean = True
        For i As Integer = 0 To Sheets.Length - 1
            SaveHoriZontalSpreadDetailsWithHeader(Sheets(i), FY, "[" & Tables(i) & "]", -1)
            blnAllSaved = blnAllSaved And blnSaved
        Next
        Return blnAllSaved
    End Function

    ''' <summary>
    ''' Saves a child grid to its table for the year detail FY under the parent row RelatedID (the
    ''' parent row's index, by which the generator nests the child rows), replacing the rows saved
    ''' there before. Sets blnSaved as the grid saves of DRALETIX do.
    ''' </summary>
    Sub SaveScheduleChildGrid(ByVal Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal RelatedID As String)
        On Error GoTo L1
        blnSaved = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [" & TableNameToSave & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID"
        Dim SqlCmd As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
        AddChildKeys(SqlCmd, FY, RelatedID)
        SqlCmd.ExecuteNonQuery()

        ' After the delete this select returns no rows; it gives the schema and the INSERT.
        Dim daSave As New SqlDataAdapter(StrSql.Replace("Delete From", "Select * From"), cnDraleTix)
        AddChildKeys(daSave.SelectCommand, FY, RelatedID)
        Dim dtSave As New DataTable
        daSave.Fill(dtSave)
        For i As Integer = 0 To Spread.NonEmptyRowCount - 1
            Dim drSave As DataRow = dtSave.NewRow
            drSave("CompanyID") = intCompanyID
            drSave("FY") = strFY
            drSave("YearDetail") = FY
            drSave("ReportType") = intNatureOfReport
            drSave("RelatedID") = RelatedID
            For j As Integer = 0 To Spread.ColumnCount - 1
                drSave(Spread.ColumnHeader.Columns(j).Tag) = Spread.Cells(i, j).Text
            Next
            dtSave.Rows.Add(drSave)
        Next
        Dim cmdBuilder As New SqlCommandBuilder(daSave)
        daSave.Update(dtSave)
        blnSaved = True
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "ScheduleForms - SaveScheduleChildGrid")
        Resume L0
    End Sub

    ''' <summary>
    ''' Blanks a child grid and fills it in ID order from the rows saved under the parent row
    ''' RelatedID for the year detail FY.
    ''' </summary>
    Sub LoadScheduleChildGrid(ByVal Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal RelatedID As String)
        On Error GoTo L1
        ClearScheduleGrid(Spread)
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [" & TableNameToSave & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID Order by ID"
        Dim daLoad As New SqlDataAdapter(StrSql, cnDraleTix)
        AddChildKeys(daLoad.SelectCommand, FY, RelatedID)
        Dim dtLoad As New DataTable
        daLoad.Fill(dtLoad)
        For i As Integer = 0 To dtLoad.Rows.Count - 1
            If i > Spread.RowCount - 1 Then Spread.RowCount = Spread.RowCount + 1
            For j As Integer = 0 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = IIf(IsDBNull(dtLoad.Rows(i)(Spread.ColumnHeader.Columns(j).Tag)), "", dtLoad.Rows(i)(Spread.ColumnHeader.Columns(j).Tag))
            Next
        Next
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "ScheduleForms - LoadScheduleChildGrid")
        Resume L0
    End Sub

    Private Sub AddChildKeys(ByVal SqlCmd As SqlCommand, ByVal FY As String, ByVal RelatedID As String)
        SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        SqlCmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        SqlCmd.Parameters.AddWithValue("@RelatedID", RelatedID)
    End Sub

    ''' <summary>
    ''' After one Yes, deletes the rows of the company, FY, year detail and report type from every
    ''' table of the form and blanks the grids. True when the user said Yes and the rows are gone.
    ''' </summary>
    Function DeleteScheduleTables(ByVal FY As String, ByVal Caption As String, ByVal Sheets() As SheetView, ByVal Tables() As String) As Boolean
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & Caption & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        For i As Integer = 0 To Tables.Length - 1
            StrSql = "Delete From [" & Replace(Tables(i), "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And YearDetail = @YearDetail And ReportType = @ReportType"
            Dim SqlCmd As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
            SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            SqlCmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
            SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            SqlCmd.ExecuteNonQuery()
            ClearScheduleGrid(Sheets(i))
        Next
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        Return True
L0:     Exit Function
L1:     Errors.LogError(Err.Description, "ScheduleForms - DeleteScheduleTables")
        Resume L0
    End Function

    ''' <summary>
    ''' View Disclosure: the grids hold plain-text cells, so the viewer gets the active cell's text.
    ''' </summary>
    Sub ShowCellDisclosure(ByVal Spread As SheetView, ByVal Caption As String, ByVal FY As String)
        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        frmDisclosure.Text = " Disclosure : " & Caption & " For F.Y. " & FY
        frmDisclosure.rtxtDisclosure.Text = Spread.Cells(Spread.ActiveRowIndex, Spread.ActiveColumnIndex).Text
    End Sub
End Module
