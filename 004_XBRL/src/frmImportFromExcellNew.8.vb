' Imports rows from the worksheet held in Sheet into SQL Server note tables, keyed by the company,
' financial year and report type held in the form's shared fields. Each routine follows the same
' path. It makes sure the shared connection cnDraleTix is open, deletes the rows already stored
' for its key, and selects that now-empty key to get the table schema. It then turns each
' worksheet row from row 4 down into a new DataRow and lets a SqlCommandBuilder insert them
' through DataAdapter.Update. Labels in column 1 pass through dtLabelDefination to become element
' names, the first blank label ends the sheet, and the current-year and previous-year variants
' differ only in the YearDetail value they delete, select and write.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports DataBaseAccess
Imports XBRL.CompFinancial
Imports INETCTLSLib

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the current-year foreign-bank balance rows for this company, FY and report type
    ''' with the rows on the sheet. The delete, the schema select and the insert share one
    ''' transaction, so a failure in any step also rolls back the delete, and the exception reaches
    ''' the caller.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesCashFlowStatAndBal()
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim Datarow As DataRow
        ' The shared connection is rebuilt from strRegConnectionString only when it is closed or
        ' broken. An open connection is reused as is, and the new object replaces the shared field
        ' for every later routine.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        'Cash Flow and BalanceSheet Statement - Detail of Balances With Foreign Banks  
        Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' FY and YearDetail are both bound to strFY, which is how current-year rows are keyed.
        ' Company and report type are integers concatenated into the text, and a Nothing strFY is
        ' sent as an empty string.
        StrSql = "Delete From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        ' SqlClient refuses to run a command on a connection with a pending local transaction
        ' unless the command carries that transaction. This assignment, and the ones on the select
        ' and insert commands, are therefore required.
        cmd.Transaction = tran
        cmd.ExecuteNonQuery()

        ' Runs after the delete with the same key, so Fill returns no rows. What it supplies is
        ' the column schema that NewRow and the command builder rely on.
        StrSql = "Select * From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"

        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        da.SelectCommand.Transaction = tran
        da.Fill(ds, "NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")
        dt = ds.Tables("NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank") ' define your datatable here

        Dim strTempVal As String
        Dim strElementNameNew As String
        Dim rowexcel As Integer
        ' Data starts at row 4. The upper bound is the sheet's full row count, so reading really
        ' ends at the first row whose column-1 label trims to empty.
        For rowexcel = 4 To Sheet.Rows.Count
            strTempVal = Sheet.Cells(rowexcel, 1).text.ToString
            strTempVal = Trim(strTempVal)

            ' Single quotes are doubled for the DataTable.Select filter syntax, e.g. the label
            ' Bank's Ltd becomes the filter StandardLabel ='Bank''s Ltd'. A match substitutes the
            ' first matching row's ElementName; otherwise the trimmed label itself is stored.
            If dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameNew = dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementNameNew = strTempVal.Trim
            End If


            ' A blank label cell, or a label whose mapped ElementName is empty, stops the import,
            ' and rows below that gap are never read.
            If strElementNameNew = "" Then Exit For
            Datarow = dt.NewRow
            Datarow("CompanyID") = intCompanyID
            Datarow("FY") = strFY
            Datarow("YearDetail") = strFY
            Datarow("ReportType") = intNatureOfReport
            Datarow("NameOfForeignBank") = strElementNameNew
            ' Text columns use .text, the cell's displayed text. Amounts use .value through Val,
            ' which reads leading numeric characters only, so an empty cell gives 0 and a cell
            ' holding 12abc gives 12.
            Datarow("NationalityForeignBank") = Sheet.Cells(rowexcel, 2).text.ToString
            Datarow("BalanceOutstandingWithForeignBank") = Val(Sheet.Cells(rowexcel, 3).value)
            Datarow("MaximumBalanceOutstandingDuringYearWithForeignBank") = Val(Sheet.Cells(rowexcel, 4).value)
            dt.Rows.Add(Datarow)
        Next


        Dim builder As New SqlClient.SqlCommandBuilder()
        ' Binding the builder to da lets it derive an INSERT from the single-table select. Every
        ' row in dt is in the Added state, so Update issues only inserts, one per sheet row read.
        builder = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = builder.GetInsertCommand()
        ' The generated insert command is fetched explicitly so that it can be enlisted in the
        ' transaction before Update runs.
        da.InsertCommand.Transaction = tran
        da.Update(dt)
        tran.Commit()
        Catch
            ' Rolling back undoes the delete as well as any inserts, then the exception is
            ' rethrown, so blnUploadStatus is left unchanged on error.
            tran.Rollback()
            Throw
        End Try

        blnUploadStatus = True
    End Sub
    ''' <summary>
    ''' Same import as the current-year routine, but for previous-year figures. FY stays strFY while
    ''' YearDetail is strPreviousYear, so both years' rows live under one FY and are told apart by
    ''' YearDetail. No transaction is used here, so the delete takes effect on its own before the
    ''' insert.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesCashFlowStatAndBal()
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim Datarow As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        'Cash Flow and BalanceSheet Statement - Detail of Balances With Foreign Banks  
        StrSql = "Delete From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' Only the previous-year rows of this FY are deleted; current-year rows, whose YearDetail
        ' equals strFY, stay in place.
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"

        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        da.Fill(ds, "NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank")
        dt = ds.Tables("NotesCashFlowStatementAndBalance - DetailOfBalanceWithForeignBank") ' define your datatable here
        Dim strTempVal As String
        Dim strElementNameNew As String
        Dim rowexcel As Integer
        For rowexcel = 4 To Sheet.Rows.Count
            strTempVal = Sheet.Cells(rowexcel, 1).text.ToString
            strTempVal = Trim(strTempVal)

            If dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameNew = dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementNameNew = strTempVal.Trim
            End If
            If strElementNameNew = "" Then Exit For
            Datarow = dt.NewRow
            Datarow("CompanyID") = intCompanyID
            Datarow("FY") = strFY
            ' Written rows must carry the same YearDetail as the delete and select keys, so that a
            ' later re-import removes them again.
            Datarow("YearDetail") = strPreviousYear
            Datarow("ReportType") = intNatureOfReport
            Datarow("NameOfForeignBank") = strElementNameNew
            Datarow("NationalityForeignBank") = Sheet.Cells(rowexcel, 2).text.ToString
            Datarow("BalanceOutstandingWithForeignBank") = Val(Sheet.Cells(rowexcel, 3).value)
            Datarow("MaximumBalanceOutstandingDuringYearWithForeignBank") = Val(Sheet.Cells(rowexcel, 4).value)
            dt.Rows.Add(Datarow)
        Next

        Dim builder As New SqlClient.SqlCommandBuilder()
        builder = New SqlClient.SqlCommandBuilder(da)
        ' Update takes its INSERT from the builder bound on the line above.
        da.Update(dt)

        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Imports current-year amounts due to micro, small and medium enterprises. Column 1 is the
    ''' enterprise name after label mapping, column 2 its CIN as text, and columns 3 and 4 the
    ''' outstanding and maximum outstanding amounts.
    ''' </summary>
    Private Sub ImportCYDetailOfNotesMicroMedSmallEnt()
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim Datarow As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        'DetailOfAmtDueToMicroMediumSmallEnterprises
        StrSql = "Delete From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"

        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        ' The DataTable name here differs from the database table name. It only identifies the
        ' table inside ds; the insert still targets the table named in the select.
        da.Fill(ds, "DetailOfAmtDueToMicroMediumSmallEnterprises")
        dt = ds.Tables("DetailOfAmtDueToMicroMediumSmallEnterprises") ' define your datatable here

        Dim strTempVal As String
        Dim strElementNameNew As String
        Dim rowexcel As Integer
        For rowexcel = 4 To Sheet.Rows.Count
            strTempVal = Sheet.Cells(rowexcel, 1).text.ToString
            strTempVal = Trim(strTempVal)

            If dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameNew = dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementNameNew = strTempVal.Trim
            End If
            If strElementNameNew = "" Then Exit For
            Datarow = dt.NewRow
            Datarow("CompanyID") = intCompanyID
            Datarow("FY") = strFY
            Datarow("YearDetail") = strFY
            Datarow("ReportType") = intNatureOfReport
            Datarow("NameCompanyBeingMicroSmallMediumEnterprises") = strElementNameNew
            Datarow("CINOfMicroSmallAndMediumEnterprise") = Sheet.Cells(rowexcel, 2).text.ToString
            Datarow("AmountOutstandingfromMicroSmallMediumEnterprises") = Val(Sheet.Cells(rowexcel, 3).value)
            Datarow("MaximumAmountOutstandingforPeriodfromMicroSmallMediumEnterprises") = Val(Sheet.Cells(rowexcel, 4).value)

            dt.Rows.Add(Datarow)
        Next

        Dim builder As New SqlClient.SqlCommandBuilder()
        builder = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)

        blnUploadStatus = True
    End Sub
    ''' <summary>
    ''' Previous-year counterpart of the routine above, keyed by YearDetail = strPreviousYear under
    ''' the same FY, with the identical column mapping.
    ''' </summary>
    Private Sub ImportPYDetailOfNotesMicroMedSmallEnt()
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim Datarow As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        'DetailOfAmtDueToMicroMediumSmallEnterprises
        StrSql = "Delete From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail=@YearDetail"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesDetailOfAmtDueToMicroMediumSmallEnterprises] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail=@YearDetail"

        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        da.Fill(ds, "DetailOfAmtDueToMicroMediumSmallEnterprises")
        dt = ds.Tables("DetailOfAmtDueToMicroMediumSmallEnterprises") ' define your datatable here

        Dim strTempVal As String
        Dim strElementNameNew As String
        Dim rowexcel As Integer
        For rowexcel = 4 To Sheet.Rows.Count
            strTempVal = Sheet.Cells(rowexcel, 1).text.ToString
            strTempVal = Trim(strTempVal)

            If dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameNew = dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementNameNew = strTempVal.Trim
            End If
            If strElementNameNew = "" Then Exit For
            Datarow = dt.NewRow
            Datarow("CompanyID") = intCompanyID
            Datarow("FY") = strFY
            Datarow("YearDetail") = strPreviousYear
            Datarow("ReportType") = intNatureOfReport
            Datarow("NameCompanyBeingMicroSmallMediumEnterprises") = strElementNameNew
            Datarow("CINOfMicroSmallAndMediumEnterprise") = Sheet.Cells(rowexcel, 2).text.ToString
            Datarow("AmountOutstandingfromMicroSmallMediumEnterprises") = Val(Sheet.Cells(rowexcel, 3).value)
            Datarow("MaximumAmountOutstandingforPeriodfromMicroSmallMediumEnterprises") = Val(Sheet.Cells(rowexcel, 4).value)

            dt.Rows.Add(Datarow)
        Next

        Dim builder As New SqlClient.SqlCommandBuilder()

        builder = New SqlClient.SqlCommandBuilder(da)
        ' When the first data row is blank, nothing is inserted, yet the delete has already
        ' removed that year's existing rows.
        da.Update(dt)

        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Imports director details and remuneration for the FY with no year split. The delete and
    ''' select ignore YearDetail, so every director row for this company, FY and report type is
    ''' replaced, and new rows are stored with an empty YearDetail.
    ''' </summary>
    Private Sub ImportDetailsOfNotesDirector()
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim Datarow As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString

        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.Fill(ds, "NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector")
        dt = ds.Tables("NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector") ' define your datatable here

        Dim strTempVal As String
        Dim strElementNameNew As String
        Dim rowexcel As Integer
        ' Each row spans 16 columns. Name, DIN, date of birth, designation and qualification are
        ' taken as displayed text, then shares held and ten remuneration amounts are read through
        ' Val.
        For rowexcel = 4 To Sheet.Rows.Count
            strTempVal = Sheet.Cells(rowexcel, 1).text.ToString
            strTempVal = Trim(strTempVal)

            If dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameNew = dtLabelDefination.Select("StandardLabel ='" & strTempVal.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementNameNew = strTempVal.Trim
            End If

            If strElementNameNew = "" Then Exit For
            Datarow = dt.NewRow
            Datarow("CompanyID") = intCompanyID
            Datarow("FY") = strFY
            Datarow("YearDetail") = ""
            Datarow("ReportType") = intNatureOfReport
            Datarow("NameofDirector") = strElementNameNew
            Datarow("DirectorIdentificationNumberOfDirector") = Sheet.Cells(rowexcel, 2).text.ToString
            ' Date of birth is stored as the cell's displayed text, so its format follows the
            ' worksheet's cell formatting rather than a parsed date.
            Datarow("DateOfBirthOfDirector") = Sheet.Cells(rowexcel, 3).text.ToString
            Datarow("DesignationOfDirector") = Sheet.Cells(rowexcel, 4).text.ToString
            Datarow("QualificationofDirector") = Sheet.Cells(rowexcel, 5).text.ToString
            Datarow("SharesHeldByDirector") = Val(Sheet.Cells(rowexcel, 6).value)
            Datarow("TotalSalarytoDirector") = Val(Sheet.Cells(rowexcel, 7).value)
            Datarow("BasicPayDirector") = Val(Sheet.Cells(rowexcel, 8).value)
            Datarow("AllowancesDirector") = Val(Sheet.Cells(rowexcel, 9).value)
            Datarow("PerquisitesDirector") = Val(Sheet.Cells(rowexcel, 10).value)
            Datarow("CommissionDirector") = Val(Sheet.Cells(rowexcel, 11).value)
            Datarow("SittingFeesDirector") = Val(Sheet.Cells(rowexcel, 12).value)
            Datarow("StockCompensationDirector") = Val(Sheet.Cells(rowexcel, 13).value)
            Datarow("PostRetirementBenefitsDirector") = Val(Sheet.Cells(rowexcel, 14).value)
            Datarow("OtherCompensationDirector") = Val(Sheet.Cells(rowexcel, 15).value)
            ' DirectorRemuneration is read from column 16 as entered, not summed from the
            ' component columns 7 to 15.
            Datarow("DirectorRemuneration") = Val(Sheet.Cells(rowexcel, 16).value)
            dt.Rows.Add(Datarow)
        Next

        Dim builder As New SqlClient.SqlCommandBuilder()
        builder = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)

        ' Set only after Update returns; an exception from any earlier step leaves the flag as it
        ' was.
        blnUploadStatus = True
    End Sub


End Class
