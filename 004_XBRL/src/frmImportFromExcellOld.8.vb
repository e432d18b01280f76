' Imports worksheet rows into three notes tables: joint ventures, balances with foreign banks, and
' amounts due to micro, small and medium enterprises. The last two are imported once for the
' current year and once for the previous year. Each routine reopens the shared connection
' cnDraleTix if needed, deletes the rows keyed by intCompanyID, strFY, intNatureOfReport and,
' where present, YearDetail, then fills an adapter with the same filter to get the empty table's
' schema. Rows are read from the form's Sheet starting at row 4, and column 1 is mapped to an
' element name through dtLabelDefination. A SqlCommandBuilder supplies the insert command for
' DA.Update, and blnUploadStatus is set True only when a routine reaches its end without error.
Imports Microsoft.Office.Interop
Imports XBRL.Support
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Details Of Notes to Investments In Joint Ventures Starts"
    ''' <summary>
    ''' Replaces the joint venture notes for the current company, FY and report type with the rows
    ''' of Sheet, inside one transaction. Columns 2 to 13 are copied as displayed text, so a cell
    ''' formatted to show 50% is passed as the string 50%.
    ''' </summary>
    Private Sub ImportDetailsOfNotesInvestInJointVenture()
        On Error GoTo Err_Renamed
        Dim DA As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As New DataTable
        Dim Tran As SqlClient.SqlTransaction = Nothing

        ' cnDraleTix is shared with the rest of the form. A new connection is built from
        ' strRegConnectionString only when the old one is Closed or Broken; an open connection is
        ' reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The delete removes every row under this company, FY and report type, so a re-import
        ' replaces the whole note instead of adding to it.
        StrSql = "Delete From [NotesInvestmentsInJointVentures] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Tran = cnDraleTix.BeginTransaction()
        Dim CmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix, Tran)
        CmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", strFY)
        CmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' The delete and the later Update share one transaction, so an error between them leaves
        ' the earlier rows of this company, FY and report type in place.
        CmdDelete.ExecuteNonQuery()

        ' Run after the delete, this select returns no rows. It supplies the table's columns and
        ' is the base from which SqlCommandBuilder derives the insert.
        StrSql = "Select * From [NotesInvestmentsInJointVentures] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        DA = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient will not run a command on a connection with a pending local transaction unless
        ' the command is enlisted in it, so the select must carry Tran.
        DA.SelectCommand.Transaction = Tran
        DA.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        DA.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        DA.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        DA.Fill(DS, "NotesInvestmentsInJointVentures")
        DT = DS.Tables("NotesInvestmentsInJointVentures")

        Dim DR As DataRow
        Dim row As Integer
        Dim NameOfJonitVenture As String
        Dim ElementName As String
        ' Reading starts at row 4, so the first three sheet rows are never read. TotalRows is the
        ' sheet's row count, and the loop is ended by the first row with an empty column 1.
        Dim TotalRows As Integer = Sheet.Rows.Count
        For row = 4 To TotalRows

            NameOfJonitVenture = Trim(CType(Sheet.Cells.Item(row, 1).Text, String))

            ' Single quotes are doubled because the label is embedded in a DataTable.Select filter
            ' string: a label A'B becomes StandardLabel ='A''B'. When a label matches, the first
            ' matching row's ElementName replaces it. Select is run twice, once to test and once
            ' to read.
            If (dtLabelDefination.Select("StandardLabel ='" & NameOfJonitVenture.Trim.Replace("'", "''") & "'").Length > 0) Then
                ElementName = dtLabelDefination.Select("StandardLabel ='" & NameOfJonitVenture.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                ' An unmatched label is kept as typed, only trimmed, so free-text names go into
                ' the table unchanged.
                ElementName = NameOfJonitVenture.Trim
            End If

            ' A blank column 1 ends the import, so rows below the first gap are ignored. If row 4
            ' is already blank, nothing is added, but the delete above still takes effect at
            ' commit.
            If ElementName = "" Then
                Exit For
            End If

            ' Key columns come from the form state, not the sheet, so every imported row matches
            ' the delete filter and will be removed by the next import of the same key.
            DR = DT.NewRow
            DR("CompanyID") = intCompanyID
            DR("FY") = strFY
            DR("ReportType") = intNatureOfReport
            DR("NameOfJointVenturer") = ElementName
            DR("CountryOfIncorporation") = CType(Sheet.Cells.Item(row, 2).Text, String)
            DR("CIN") = CType(Sheet.Cells.Item(row, 3).Text, String)
            DR("PercentageOfOwnership") = CType(Sheet.Cells.Item(row, 4).Text, String)
            DR("CINOfJointVenturer") = CType(Sheet.Cells.Item(row, 5).Text, String)
            DR("UniformAccountingPolicies") = CType(Sheet.Cells.Item(row, 6).Text, String)
            DR("DetailsOfProportions") = CType(Sheet.Cells.Item(row, 7).Text, String)
            DR("ContingentLiabilities") = CType(Sheet.Cells.Item(row, 8).Text, String)
            DR("ShareOfContingent") = CType(Sheet.Cells.Item(row, 9).Text, String)
            DR("ShareOfContingentLiabilities") = CType(Sheet.Cells.Item(row, 10).Text, String)
            DR("ContingentLiabilitiesFor") = CType(Sheet.Cells.Item(row, 11).Text, String)
            DR("CapitalCommitments") = CType(Sheet.Cells.Item(row, 12).Text, String)
            DR("ShareOfCapital") = CType(Sheet.Cells.Item(row, 13).Text, String)
            DT.Rows.Add(DR)
        Next
        ' The builder reads the adapter's select to generate the insert. Since the fill returned
        ' nothing, every row in DT is in Added state and Update sends one insert per row.
        Dim CB As New SqlClient.SqlCommandBuilder
        CB = New SqlClient.SqlCommandBuilder(DA)
        DA.Update(DT)
        ' Commit is reached only if Update succeeded. After it, Tran.Connection is Nothing, which
        ' is what the rollback check in the handler tests.
        Tran.Commit()
        ' Callers can read this flag as success. It is set here after the commit, and this routine
        ' never sets it False.
        blnUploadStatus = True
exitsub:
        Exit Sub
' With On Error GoTo, any failure from the connection open to the commit jumps here. Resume
' exitsub clears the error and leaves the Sub normally, so callers get no exception.
Err_Renamed:
        LogError(Err.Description, "frmDiscontinuingOperations _ btnSave")
        ' Rollback runs only while the transaction is live. Tran is Nothing if the failure came
        ' before BeginTransaction, and its Connection is Nothing once committed or rolled back.
        If Tran IsNot Nothing AndAlso Tran.Connection IsNot Nothing Then Tran.Rollback()
        Resume exitsub
    End Sub
#End Region

#Region "Details Of Notes to Cash Flow Statements and Balance Sheet Starts"

    ''' <summary>
    ''' Replaces the current-year foreign bank balances. YearDetail is set to strFY, the same value
    ''' as FY, which separates these rows from the previous-year rows written into the same table
    ''' under the same FY.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesCashFlowStatAndBal()
        On Error GoTo Err_Renamed
        Dim DA As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' No transaction is used here, so the delete takes effect as soon as ExecuteNonQuery
        ' returns, before any sheet row is read.
        StrSql = "Delete From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", strFY)
        CmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Filtering on YearDetail as well keeps the previous-year rows of the same FY out of the
        ' delete.
        CmdDelete.Parameters.AddWithValue("@YearDetail", strFY)
        CmdDelete.ExecuteNonQuery()

        StrSql = "Select * From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        DA = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        DA.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        DA.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        DA.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        ' The select repeats the delete's filter, so it returns no rows and serves only for schema
        ' and for the builder.
        DA.Fill(DS, "NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")
        DT = DS.Tables("NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")

        Dim DR As DataRow
        Dim row As Integer
        Dim NameOfForeignBank As String
        Dim ElementName As String
        Dim TotalRows As Integer = Sheet.Rows.Count
        ' Same layout as the other imports: data from row 4, name in column 1, and the loop ends
        ' on the first blank name.
        For row = 4 To TotalRows
            NameOfForeignBank = Trim(CType(Sheet.Cells.Item(row, 1).Text, String))

            If (dtLabelDefination.Select("StandardLabel ='" & NameOfForeignBank.Trim.Replace("'", "''") & "'").Length > 0) Then
                ElementName = dtLabelDefination.Select("StandardLabel ='" & NameOfForeignBank.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                ElementName = NameOfForeignBank.Trim
            End If

            If ElementName = "" Then
                Exit For
            End If

            DR = DT.NewRow
            DR("CompanyID") = intCompanyID
            DR("FY") = strFY
            DR("YearDetail") = strFY
            DR("ReportType") = intNatureOfReport
            DR("NameOfForeignBank") = ElementName
            DR("NationalityForeignBank") = CType(Sheet.Cells.Item(row, 2).Text, String)
            ' Amounts go through Val on the cell's Value rather than its Text, so display
            ' formatting of numeric cells does not affect them. An empty or non-numeric cell
            ' yields 0.
            DR("BalanceOutstandingWithForeignBank") = Val(Sheet.Cells.Item(row, 3).Value)
            DR("MaximumBalanceOutstandingDuringYearWithForeignBank") = Val(Sheet.Cells.Item(row, 4).Value)
            DT.Rows.Add(DR)
        Next
        ' The builder derives the insert from the select on the bracketed table name, and
        ' DA.Update writes every row added above in one call.
        Dim CB As New SqlClient.SqlCommandBuilder
        CB = New SqlClient.SqlCommandBuilder(DA)
        DA.Update(DT)
        ' Reached only when the delete, fill and update all succeeded.
        blnUploadStatus = True
Exit_Sub:
        Exit Sub
' Errors are logged and not raised. blnUploadStatus keeps whatever value it had before the call,
' since nothing here sets it False.
Err_Renamed:
        LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances - BtnSaveDBWFB_Click")
        Resume Exit_Sub
    End Sub

    ''' <summary>
    ''' Previous-year counterpart of the current-year import. The table and columns are the same,
    ''' but YearDetail is strPreviousYear while FY stays strFY, so previous-year figures are stored
    ''' under the current FY.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesCashFlowStatAndBal()
        On Error GoTo Err_Renamed
        Dim DA As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", strFY)
        CmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Only rows whose YearDetail is strPreviousYear are deleted, so the current-year rows of
        ' the same FY survive this import.
        CmdDelete.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        CmdDelete.ExecuteNonQuery()

        StrSql = "Select * From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        DA = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        DA.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        DA.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        DA.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        DA.Fill(DS, "NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")
        DT = DS.Tables("NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")

        Dim DR As DataRow
        Dim row As Integer
        Dim NameOfForeignBank As String
        Dim ElementName As String
        Dim TotalRows As Integer = Sheet.Rows.Count
        For row = 4 To TotalRows
            NameOfForeignBank = Trim(CType(Sheet.Cells.Item(row, 1).Text, String))

            If (dtLabelDefination.Select("StandardLabel ='" & NameOfForeignBank.Trim.Replace("'", "''") & "'").Length > 0) Then
                ElementName = dtLabelDefination.Select("StandardLabel ='" & NameOfForeignBank.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                ElementName = NameOfForeignBank.Trim
            End If

            If ElementName = "" Then
                Exit For
            End If

            DR = DT.NewRow
            DR("CompanyID") = intCompanyID
            DR("FY") = strFY
            ' YearDetail must equal the delete's @YearDetail, strPreviousYear, for the next
            ' previous-year import to find and replace these rows.
            DR("YearDetail") = strPreviousYear
            DR("ReportType") = intNatureOfReport
            DR("NameOfForeignBank") = ElementName
            DR("NationalityForeignBank") = CType(Sheet.Cells.Item(row, 2).Text, String)
            ' Columns 3 and 4 go through Val as in the current-year import, giving 0 for blank
            ' cells.
            DR("BalanceOutstandingWithForeignBank") = Val(Sheet.Cells.Item(row, 3).Value)
            DR("MaximumBalanceOutstandingDuringYearWithForeignBank") = Val(Sheet.Cells.Item(row, 4).Value)
            DT.Rows.Add(DR)
        Next
        Dim CB As New SqlClient.SqlCommandBuilder
        CB = New SqlClient.SqlCommandBuilder(DA)
        DA.Update(DT)

        blnUploadStatus = True

Exit_Sub:
        Exit Sub
Err_Renamed:
        LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances - BtnSaveDBWFB_Click")
        Resume Exit_Sub
    End Sub
#End Region


#Region "Details of Notes to Amount Due to Micro Enterprises And Small Enterprises Starts"
    ''' <summary>
    ''' Replaces current-year amounts due to micro, small and medium enterprises, with YearDetail
    ''' set to strFY. The layout mirrors the foreign bank import, with the enterprise name in column
    ''' 1 and its CIN in column 2.
    ''' </summary>
    Private Sub ImportCYDetailOfNotesMicroMedSmallEnt()
        On Error GoTo Err_Renamed
        Dim DA As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        'Delete Previous Data
        StrSql = "Delete From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", strFY)
        CmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' @YearDetail gets strFY, which marks these rows as current-year and keeps the
        ' previous-year rows of the same FY out of the delete.
        CmdDelete.Parameters.AddWithValue("@YearDetail", strFY)
        CmdDelete.ExecuteNonQuery()

        'Fetch Blank DataTable
        StrSql = "Select * From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        DA = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        DA.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        DA.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        DA.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        ' The DataSet table name differs from the database table name. Only the select text
        ' decides which table the builder's insert targets.
        DA.Fill(DS, "DetailOfAmtDueToMicroMediumSmallEnterprises")
        DT = DS.Tables("DetailOfAmtDueToMicroMediumSmallEnterprises")

        Dim DR As DataRow
        Dim row As Integer
        Dim NameOfMicroMedSmallEnt As String
        Dim ElementName As String
        Dim TotalRows As Integer = Sheet.Rows.Count
        ' Import stops at the first row, from 4 onward, whose column 1 is blank.
        For row = 4 To TotalRows
            NameOfMicroMedSmallEnt = Trim(CType(Sheet.Cells.Item(row, 1).Text, String))

            If (dtLabelDefination.Select("StandardLabel ='" & NameOfMicroMedSmallEnt.Trim.Replace("'", "''") & "'").Length > 0) Then
                ElementName = dtLabelDefination.Select("StandardLabel ='" & NameOfMicroMedSmallEnt.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                ElementName = NameOfMicroMedSmallEnt.Trim
            End If

            If ElementName = "" Then
                Exit For
            End If

            DR = DT.NewRow
            DR("CompanyID") = intCompanyID
            DR("FY") = strFY
            DR("YearDetail") = strFY
            DR("ReportType") = intNatureOfReport
            ' The mapped element name or the raw label goes into the name column. The CIN in
            ' column 2 is read as displayed text, so leading zeros shown in the cell are kept.
            DR("NameCompanyBeingMicroSmallMediumEnterprises") = ElementName
            DR("CINOfMicroSmallAndMediumEnterprise") = CType(Sheet.Cells.Item(row, 2).Text, String)
            ' Val on the raw cell value: a numeric cell holding 1500 gives 1500, and a blank cell
            ' gives 0.
            DR("AmountOutstandingfromMicroSmallMediumEnterprises") = Val(Sheet.Cells.Item(row, 3).Value)
            DR("MaximumAmountOutstandingforPeriodfromMicroSmallMediumEnterprises") = Val(Sheet.Cells.Item(row, 4).Value)
            DT.Rows.Add(DR)
        Next
        Dim CB As New SqlClient.SqlCommandBuilder
        CB = New SqlClient.SqlCommandBuilder(DA)
        ' Update inserts each added row through the builder-generated command. With no
        ' transaction, each insert takes effect on its own.
        DA.Update(DT)

        blnUploadStatus = True

exitsub:
        Exit Sub
Err_Renamed:
        LogError(Err.Description, "PanelDetailsOfAmtDueToMicroEnterprises_BtnDetailofADMMSE_Click")
        Resume exitsub
    End Sub

    ''' <summary>
    ''' Identical to the current-year import except that YearDetail is strPreviousYear in the
    ''' delete, the select and every new row, while FY remains strFY.
    ''' </summary>
    Private Sub ImportPYDetailOfNotesMicroMedSmallEnt()
        On Error GoTo Err_Renamed
        Dim DA As SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim DT As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        'Delete Previous Data
        StrSql = "Delete From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", strFY)
        CmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Previous-year rows only; current-year rows of this FY are left alone.
        CmdDelete.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        CmdDelete.ExecuteNonQuery()
        'Fetch Blank DataTable
        StrSql = "Select * From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        DA = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        DA.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        DA.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        DA.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        DA.Fill(DS, "DetailOfAmtDueToMicroMediumSmallEnterprises")
        DT = DS.Tables("DetailOfAmtDueToMicroMediumSmallEnterprises")

        Dim DR As DataRow
        Dim row As Integer
        Dim NameOfMicroMedSmallEnt As String
        Dim ElementName As String
        Dim TotalRows As Integer = Sheet.Rows.Count
        For row = 4 To TotalRows
            NameOfMicroMedSmallEnt = Trim(CType(Sheet.Cells.Item(row, 1).Text, String))

            If (dtLabelDefination.Select("StandardLabel ='" & NameOfMicroMedSmallEnt.Trim.Replace("'", "''") & "'").Length > 0) Then
                ElementName = dtLabelDefination.Select("StandardLabel ='" & NameOfMicroMedSmallEnt.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                ElementName = NameOfMicroMedSmallEnt.Trim
            End If

            If ElementName = "" Then
                Exit For
            End If

            DR = DT.NewRow
            DR("CompanyID") = intCompanyID
            DR("FY") = strFY
            ' Must match the @YearDetail used in the delete so a later previous-year import
            ' replaces these rows.
            DR("YearDetail") = strPreviousYear
            DR("ReportType") = intNatureOfReport
            DR("NameCompanyBeingMicroSmallMediumEnterprises") = ElementName
            DR("CINOfMicroSmallAndMediumEnterprise") = CType(Sheet.Cells.Item(row, 2).Text, String)
            DR("AmountOutstandingfromMicroSmallMediumEnterprises") = Val(Sheet.Cells.Item(row, 3).Value)
            DR("MaximumAmountOutstandingforPeriodfromMicroSmallMediumEnterprises") = Val(Sheet.Cells.Item(row, 4).Value)
            DT.Rows.Add(DR)
        Next
        Dim CB As New SqlClient.SqlCommandBuilder
        CB = New SqlClient.SqlCommandBuilder(DA)
        ' blnUploadStatus below is set only if this Update completes. An error here goes to the
        ' handler, which logs and exits.
        DA.Update(DT)

        blnUploadStatus = True

exitsub:
        Exit Sub
Err_Renamed:
        ' As in the other routines, Resume exitsub ends the Sub without raising, so the caller
        ' sees no exception.
        LogError(Err.Description, "PanelDetailsOfAmtDueToMicroEnterprises_BtnDetailofADMMSE_Click")
        Resume exitsub
    End Sub
#End Region


End Class
