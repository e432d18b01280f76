' Loads several notes schedules from the shared Excel worksheet `Sheet` into SQL Server tables,
' one schedule per method. Each import reads rows from row 4 down and maps the column-A label to
' an element name through `dtLabelDefination`. It builds new rows in a DataTable whose schema
' comes from a select on the target table. Every method deletes the existing rows for the current
' company, FY and report type, plus a YearDetail value for the year-split schedules, and then
' inserts the new rows through a SqlCommandBuilder, all inside one transaction on the shared
' `DRALETIX.cnDraleTix` connection. Current-year and previous-year variants share a table and
' differ only in which year goes into YearDetail. Errors are logged and swallowed, so
' `blnUploadStatus` is the only success signal these methods set.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Office
Imports Microsoft.Office.Interop

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

#Region "Notes Code April2019"
    ''' <summary>
    ''' Imports the joint-venture schedule: column A gives the venturer name (after label lookup)
    ''' and columns B to M fill the twelve detail fields, all taken as display text.
    ''' </summary>
    Private Sub ImportDetailsOfNotesInvestInJointVenture()
        ' Any runtime error jumps to Err_Renamed, which logs it, rolls back and exits normally, so
        ' the caller never receives an exception.
        On Error GoTo Err_Renamed
        Dim da As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim rCnt As Integer
        Dim strElementName As String
        Dim strStandardLabel As String

        ' Only a Closed or Broken connection is replaced; an open one is reused, so the
        ' transaction below is begun on whatever connection the module currently holds.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' The delete runs first so that a re-import replaces the schedule instead of adding
        ' duplicates. It runs in one transaction with the inserts, so an error later in this
        ' method rolls it back.
        Dim tran As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        DRALETIX.StrSql = "Delete From [NotesInvestmentsInJointVentures] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType"
        Dim Cmds As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        Cmds.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' If() passes an empty string when strFY is Nothing, so the parameter always carries a
        ' value; a Nothing value would leave the parameter unsupplied and the command would fail.
        Cmds.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Cmds.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Cmds.ExecuteNonQuery()

        ' Because this select runs after the delete in the same transaction, it returns no rows;
        ' it is used for the table schema and as the statement the command builder derives its
        ' INSERT from.
        DRALETIX.StrSql = "Select * From [NotesInvestmentsInJointVentures] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType"
        da = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending local transaction unless the
        ' command is enlisted in it, so the fill would fail without this.
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' The DataSet table name is local and only has to match the lookup on the next line.
        da.Fill(ds, "NotesInvestmentsInJointVentures")
        dt = ds.Tables("NotesInvestmentsInJointVentures")

        ' Rows.Count is the full worksheet height, so the loop depends on the Exit For at the
        ' first empty label; rows 1 to 3 are never read.
        For rCnt = 4 To Sheet.Rows.Count
            ' Text returns the cell as displayed, with Excel's number formatting applied, rather
            ' than its stored value.
            strStandardLabel = Trim(CType(Sheet.Cells.Item(rCnt, 1), Excel.Range).Text.ToString())
            ' Single quotes are doubled for DataTable filter syntax, e.g. a label Bank's deposits
            ' becomes the filter StandardLabel ='Bank''s deposits'.
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                ' When several definitions share the label, the first match's ElementName is used.
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                ' An unmatched label is kept as typed, so free-text entries such as venturer names
                ' pass straight through.
                strElementName = strStandardLabel.Trim()
            End If

            ' The first blank label ends the import, so any rows below a gap in column A are
            ' ignored.
            If strElementName = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("ReportType") = intNatureOfReport
                dr("NameOfJointVenturer") = strElementName
                dr("CountryOfIncorporation") = CType(Sheet.Cells.Item(rCnt, 2), Excel.Range).Text.ToString()
                dr("CIN") = CType(Sheet.Cells.Item(rCnt, 3), Excel.Range).Text.ToString()
                ' Stored as display text, so a cell formatted as a percentage keeps its percent
                ' sign; if the column is numeric, text that cannot convert raises an error and the
                ' whole import rolls back.
                dr("PercentageOfOwnership") = CType(Sheet.Cells.Item(rCnt, 4), Excel.Range).Text.ToString()
                dr("CINOfJointVenturer") = CType(Sheet.Cells.Item(rCnt, 5), Excel.Range).Text.ToString()
                dr("UniformAccountingPolicies") = CType(Sheet.Cells.Item(rCnt, 6), Excel.Range).Text.ToString()
                dr("DetailsOfProportions") = CType(Sheet.Cells.Item(rCnt, 7), Excel.Range).Text.ToString()
                dr("ContingentLiabilities") = CType(Sheet.Cells.Item(rCnt, 8), Excel.Range).Text.ToString()
                dr("ShareOfContingent") = CType(Sheet.Cells.Item(rCnt, 9), Excel.Range).Text.ToString()
                dr("ShareOfContingentLiabilities") = CType(Sheet.Cells.Item(rCnt, 10), Excel.Range).Text.ToString()
                dr("ContingentLiabilitiesFor") = CType(Sheet.Cells.Item(rCnt, 11), Excel.Range).Text.ToString()
                dr("CapitalCommitments") = CType(Sheet.Cells.Item(rCnt, 12), Excel.Range).Text.ToString()
                dr("ShareOfCapital") = CType(Sheet.Cells.Item(rCnt, 13), Excel.Range).Text.ToString()
                dt.Rows.Add(dr)
            End If
        Next
        cmd = New SqlClient.SqlCommandBuilder
        ' The builder generates an INSERT from the adapter's select; every row in dt is Added, so
        ' Update needs only that command.
        cmd = New SqlCommandBuilder(da)
        ' The generated insert must be enlisted in the transaction explicitly, for the same reason
        ' as the select command.
        cmd.GetInsertCommand().Transaction = tran
        ' Update sends one INSERT per added row, in table order.
        da.Update(dt)
        ' The delete and all inserts become permanent together here.
        tran.Commit()
        ' Set only after a successful commit; an error path leaves the flag as it was.
        blnUploadStatus = True
Exit_Renamed:
        Exit Sub
Err_Renamed:
        Call LogError(Err.Description, "frmDiscontinuingOperations _ btnSave")
        ' Rolling back also undoes the earlier delete, so the previously stored schedule survives
        ' a failed import.
        Call RollbackTransaction(tran)
        ' Resume clears the error state and leaves through Exit_Renamed.
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Imports current-year balances with foreign banks: column A is the bank name, B its
    ''' nationality, C and D the balance and maximum balance, with YearDetail set to strFY.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesCashFlowStatAndBal()
        On Error GoTo Err_Renamed
        Dim da As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim rCnt As Integer
        Dim strElementName As String
        Dim strStandardLabel As String

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' Matching on YearDetail as well as FY limits the delete to the current-year slice, so
        ' previous-year rows stored under the same FY survive.
        DRALETIX.StrSql = "Delete From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail"
        Dim tran As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim Cmds As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        Cmds.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Cmds.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Cmds.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' For the current-year import, YearDetail is matched against the same value as FY.
        Cmds.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        Cmds.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail"
        da = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        ' The select again returns nothing after the delete; it supplies the schema and the
        ' builder's base statement.
        da.Fill(ds, "NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")
        dt = ds.Tables("NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")

        ' Same row-4 start and blank-label stop as the other imports.
        For rCnt = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(CType(Sheet.Cells.Item(rCnt, 1), Excel.Range).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim()
            End If

            If strElementName = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                ' YearDetail must match the delete and select filters, or a re-import would not
                ' replace these rows.
                dr("YearDetail") = strFY
                dr("ReportType") = intNatureOfReport
                dr("NameOfForeignBank") = strElementName
                dr("NationalityForeignBank") = CType(Sheet.Cells.Item(rCnt, 2), Excel.Range).Text.ToString()
                ' Value is the cell's underlying value rather than its display text. Val turns a
                ' blank cell into 0, and commas are removed from text such as "1,250" before
                ' parsing.
                dr("BalanceOutstandingWithForeignBank") = ValAmount(CType(Sheet.Cells.Item(rCnt, 3), Excel.Range).Value())
                ' Uses the same conversion as the balance column; a non-numeric text such as
                ' "12abc" yields 12 because Val stops at the first character it cannot read.
                dr("MaximumBalanceOutstandingDuringYearWithForeignBank") = ValAmount(CType(Sheet.Cells.Item(rCnt, 4), Excel.Range).Value())
                dt.Rows.Add(dr)
            End If
        Next
        cmd = New SqlClient.SqlCommandBuilder
        cmd = New SqlCommandBuilder(da)
        cmd.GetInsertCommand().Transaction = tran
        ' Only the new rows are Added, so the adapter issues inserts only.
        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
Exit_Renamed:
        Exit Sub
Err_Renamed:
        Call LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances - BtnSaveDBWFB_Click")
        ' Undoes the current-year delete along with any inserts already sent.
        Call RollbackTransaction(tran)
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Imports previous-year balances with foreign banks into the same table, keyed by the current
    ''' strFY but with YearDetail set to strPreviousYear.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesCashFlowStatAndBal()
        On Error GoTo Err_Renamed
        Dim da As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim rCnt As Integer
        Dim strElementName As String
        Dim strStandardLabel As String

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        DRALETIX.StrSql = "Delete From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail"
        Dim tran As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim Cmds As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        Cmds.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Cmds.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Cmds.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' The previous year is used only for YearDetail; FY stays the current year, so these
        ' comparatives belong to the current filing.
        Cmds.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        Cmds.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail"
        da = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' Must match the delete's YearDetail so the select sees the same, now empty, slice.
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        da.Fill(ds, "NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")
        dt = ds.Tables("NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")

        For rCnt = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(CType(Sheet.Cells.Item(rCnt, 1), Excel.Range).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim()
            End If

            If strElementName = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                ' Must equal the strPreviousYear used in the filters, or rows would land outside
                ' the slice that the next re-import deletes.
                dr("YearDetail") = strPreviousYear
                dr("ReportType") = intNatureOfReport
                dr("NameOfForeignBank") = strElementName
                dr("NationalityForeignBank") = CType(Sheet.Cells.Item(rCnt, 2), Excel.Range).Text.ToString()
                dr("BalanceOutstandingWithForeignBank") = ValAmount(CType(Sheet.Cells.Item(rCnt, 3), Excel.Range).Value())
                dr("MaximumBalanceOutstandingDuringYearWithForeignBank") = ValAmount(CType(Sheet.Cells.Item(rCnt, 4), Excel.Range).Value())
                dt.Rows.Add(dr)
            End If
        Next
        cmd = New SqlClient.SqlCommandBuilder
        cmd = New SqlCommandBuilder(da)
        cmd.GetInsertCommand().Transaction = tran
        ' Sends the previous-year inserts within the same transaction as the delete.
        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
Exit_Renamed:
        Exit Sub
Err_Renamed:
        Call LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances - BtnSaveDBWFB_Click")
        ' Rolls back the previous-year delete too, leaving the prior comparatives in place.
        Call RollbackTransaction(tran)
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Imports current-year amounts due to micro, small and medium enterprises: column A is the
    ''' enterprise name, B its CIN, C and D the amount and maximum amount outstanding, with
    ''' YearDetail set to strFY.
    ''' </summary>
    Private Sub ImportCYDetailOfNotesMicroMedSmallEnt()
        On Error GoTo Err_Renamed
        Dim da As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim rCnt As Integer
        Dim strElementName As String
        Dim strStandardLabel As String

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' The YearDetail filter keeps previous-year rows for the same FY out of this delete.
        DRALETIX.StrSql = "Delete From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail"
        Dim tran As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim Cmds As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        Cmds.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Cmds.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Cmds.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Cmds.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        Cmds.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail =@YearDetail"
        da = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        ' The DataSet table name differs from the SQL table name; only the following Tables lookup
        ' depends on it, since the builder works from the select statement.
        da.Fill(ds, "DetailOfAmtDueToMicroMediumSmallEnterprises")
        dt = ds.Tables("DetailOfAmtDueToMicroMediumSmallEnterprises")

        ' Reads from row 4 and stops at the first row whose column A resolves to an empty name.
        For rCnt = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(CType(Sheet.Cells.Item(rCnt, 1), Excel.Range).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim()
            End If

            If strElementName = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("YearDetail") = strFY
                dr("ReportType") = intNatureOfReport
                ' The name comes from the label lookup, so a label defined in `dtLabelDefination`
                ' is stored as its ElementName instead of the text typed.
                dr("NameCompanyBeingMicroSmallMediumEnterprises") = strElementName
                ' Read as display text, so an identifier is stored as shown rather than as a
                ' converted number.
                dr("CINOfMicroSmallAndMediumEnterprise") = CType(Sheet.Cells.Item(rCnt, 2), Excel.Range).Text.ToString()
                ' Value() returns the cell's stored content, so a numeric cell arrives as a number
                ' and skips the comma stripping.
                dr("AmountOutstandingfromMicroSmallMediumEnterprises") = ValAmount(CType(Sheet.Cells.Item(rCnt, 3), Excel.Range).Value())
                dr("MaximumAmountOutstandingforPeriodfromMicroSmallMediumEnterprises") = ValAmount(CType(Sheet.Cells.Item(rCnt, 4), Excel.Range).Value())
                dt.Rows.Add(dr)
            End If
        Next
        cmd = New SqlClient.SqlCommandBuilder
        cmd = New SqlCommandBuilder(da)
        cmd.GetInsertCommand().Transaction = tran
        ' Update runs inserts for the rows added above.
        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
Exit_Renamed:
        Exit Sub
Err_Renamed:
        Call LogError(Err.Description, "PanelDetailsOfAmtDueToMicroEnterprises_BtnDetailofADMMSE_Click")
        ' Rollback undoes the delete, so the earlier current-year rows remain after a failure.
        Call RollbackTransaction(tran)
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Imports previous-year amounts due to micro, small and medium enterprises into the same
    ''' table, with FY as strFY and YearDetail as strPreviousYear.
    ''' </summary>
    Private Sub ImportPYDetailOfNotesMicroMedSmallEnt()
        On Error GoTo Err_Renamed
        Dim da As SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim rCnt As Integer
        Dim strElementName As String
        Dim strStandardLabel As String

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        DRALETIX.StrSql = "Delete From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail=@YearDetail"
        Dim tran As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim Cmds As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        Cmds.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Cmds.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Cmds.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' Only the previous-year slice for the current FY is deleted; the current-year rows stay.
        Cmds.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        Cmds.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =@CompanyID And FY =@FY And ReportType = @ReportType And YearDetail=@YearDetail"
        da = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' Same previous-year filter as the delete, so the fill returns an empty table with the
        ' right schema.
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        da.Fill(ds, "DetailOfAmtDueToMicroMediumSmallEnterprises")
        dt = ds.Tables("DetailOfAmtDueToMicroMediumSmallEnterprises")

        For rCnt = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(CType(Sheet.Cells.Item(rCnt, 1), Excel.Range).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim()
            End If

            If strElementName = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                ' Must equal the strPreviousYear used in both filters so the next re-import
                ' replaces these rows.
                dr("YearDetail") = strPreviousYear
                dr("ReportType") = intNatureOfReport
                dr("NameCompanyBeingMicroSmallMediumEnterprises") = strElementName
                dr("CINOfMicroSmallAndMediumEnterprise") = CType(Sheet.Cells.Item(rCnt, 2), Excel.Range).Text.ToString()
                dr("AmountOutstandingfromMicroSmallMediumEnterprises") = ValAmount(CType(Sheet.Cells.Item(rCnt, 3), Excel.Range).Value())
                ' A blank maximum becomes 0 rather than a null column value.
                dr("MaximumAmountOutstandingforPeriodfromMicroSmallMediumEnterprises") = ValAmount(CType(Sheet.Cells.Item(rCnt, 4), Excel.Range).Value())
                dt.Rows.Add(dr)
            End If
        Next
        cmd = New SqlClient.SqlCommandBuilder
        cmd = New SqlCommandBuilder(da)
        cmd.GetInsertCommand().Transaction = tran
        ' Inserts are sent only after every row is built, so a bad cell halfway through leaves
        ' nothing written.
        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
Exit_Renamed:
        Exit Sub
Err_Renamed:
        Call LogError(Err.Description, "PanelDetailsOfAmtDueToMicroEnterprises_BtnDetailofADMMSE_Click")
        ' Undoes the previous-year delete and any inserts, leaving the table as it was before the
        ' call.
        Call RollbackTransaction(tran)
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Converts a cell value to Double for the amount columns. Example: the text "1,250.50" becomes
    ''' "1250.50" and then 1250.5. Val always reads a period as the decimal point and stops at the
    ''' first character it cannot parse.
    ''' </summary>
    Private Function ValAmount(ByVal objValue As Object) As Double
        ' Text amounts may carry thousands separators; they are removed before Val.
        If TypeOf objValue Is String Then Return Val(CStr(objValue).Replace(",", ""))
        ' Non-string values, such as the Double of a numeric cell, go straight to Val, which
        ' returns their numeric value.
        Return Val(objValue)
    End Function
#End Region
End Class
