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
        Dim X, Y As Integer
        For X = 0 To Spread.NonEmptyRowCount - 1
            For Y = 0 To Spread.ColumnCount - 1
                Spread.Cells(X, Y).Text = ""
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
