' Copies rows from the worksheet held in Sheet into SQL Server tables for the company, financial
' year and report type held in form state. Every routine follows the same path. It reopens the
' shared connection cnDraleTix if it is closed or broken, begins a transaction and deletes the
' rows matching the key. It then selects by the same key to get an empty DataTable with the
' table's columns, adds one DataRow per sheet row from row 4 until column 1 is blank, inserts them
' through a SqlCommandBuilder and commits. blnUploadStatus becomes True only after a commit; any
' error logs and rolls back.
Imports System.Data.SqlClient

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    Private Sub ImportPYDetailsOfNotesSecondarySeg()
        ' Label handed to LogError, so log entries from this routine appear under this name.
        Const ThisProc As String = "PanelSegment2_BtnSecondarySave_Click"
        ' Any failure logs, rolls back the delete below and leaves the routine, so the old rows
        ' stay.
        On Error GoTo Err_Handler

        Dim intSlNo As Integer

        Dim com As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dtRow As DataRow
        Dim comm As SqlCommandBuilder
        Dim trn As SqlTransaction = Nothing

        Dim ElementName As String
        Dim StandardDesc As String

        Dim j As Integer

        ' Only Closed and Broken lead to a new connection from strRegConnectionString; an open
        ' connection is reused, and the transaction below is tied to whatever object cnDraleTix
        ' holds at that point.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The key is CompanyID, FY, ReportType and YearDetail, so only the rows filed under the
        ' current FY with YearDetail equal to strPreviousYear are cleared. Rows of the same FY
        ' with any other YearDetail stay.
        StrSql = "Delete From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        ' The transaction starts before the delete so that the delete and every insert below
        ' succeed or fail as one unit.
        trn = cnDraleTix.BeginTransaction()
        com = New SqlCommand(StrSql, cnDraleTix, trn)
        com.Parameters.AddWithValue("@FY", strFY)
        com.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        com.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient will not run a command on a connection with a pending local transaction unless
        ' the command carries that transaction, so the select needs it. Inside the transaction it
        ' also no longer sees the rows just deleted.
        adp.SelectCommand.Transaction = trn
        adp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        ' Fill serves mainly to load the column schema. With the key rows just deleted the table
        ' normally comes back empty, so every row added below is new and Update issues only
        ' inserts.
        adp.Fill(ds, "NotesSegmentReportingDetailsOfSecondarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfSecondarySegment")

        intSlNo = 0
        ' Rows 1 to 3 are skipped. The upper bound is the sheet's total row count, so in practice
        ' the loop ends at the Exit For on the first row whose column 1 yields no name.
        For j = 4 To Sheet.Rows.Count
            ' Text is the cell as Excel displays it; after trimming it becomes the lookup key for
            ' the label table.
            StandardDesc = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            ' Single quotes are doubled because the label sits inside a DataTable.Select filter
            ' literal, so Rock's Segment becomes 'Rock''s Segment'. The first matching row's
            ' ElementName is used, and an unmatched label is stored as typed.
            If dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'").Length > 0 Then
                ElementName = CType(dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                ElementName = StandardDesc.Trim
            End If
            ' A blank name stops the import, so data below the first blank row is ignored. A label
            ' that maps to an empty ElementName stops it the same way.
            If ElementName = "" Then
                Exit For
            End If

            dtRow = dt.NewRow
            ' The key columns repeat the delete's values, so importing the same sheet again
            ' replaces these rows rather than duplicating them.
            dtRow("CompanyID") = intCompanyID
            dtRow("FY") = strFY
            dtRow("YearDetail") = strPreviousYear
            dtRow("ReportType") = intNatureOfReport
            dtRow("NameOfSecondaryReportableSegment") = ElementName
            ' Val reads the leading number of the cell value and gives 0 for an empty cell. A
            ' numeric 1250.5 stays 1250.5, but the text 1,250 gives 1 because Val stops at the
            ' comma, and text starting with a letter gives 0.
            dtRow("RevenuesFromSegment") = Val(CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Value)
            dtRow("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Value)
            dtRow("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Value)

            dt.Rows.Add(dtRow)
        Next

        comm = New SqlCommandBuilder
        ' Only this builder, bound to adp, is used. It derives an INSERT for the single table
        ' named in the select, with the columns Fill loaded.
        comm = New SqlCommandBuilder(adp)
        adp.InsertCommand = comm.GetInsertCommand()
        ' The generated command does not take the select's transaction, so it is set here; without
        ' it the inserts would be refused while trn is pending.
        adp.InsertCommand.Transaction = trn
        ' Rows are sent one at a time. If one fails, the error handler rolls back the delete and
        ' the rows already sent.
        adp.Update(dt)
        ' Commit makes the delete and the inserts permanent together; an error raised here also
        ' goes to the handler.
        trn.Commit()

        ' Set only on the success path. The handler leaves it alone, so after a failure it keeps
        ' whatever value it had before.
        blnUploadStatus = True

ExitHere:
        Exit Sub

Err_Handler:
        ' trn is still Nothing when the failure came before BeginTransaction, such as a failed
        ' Open. Resume ExitHere clears the error, so the caller sees no exception.
        Call LogError(Err.Description, ThisProc)
        RollbackTransaction(trn)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Same delete, select, insert and commit path as above, but the key has no YearDetail and
    ''' column 1 is stored as typed with no label lookup.
    ''' </summary>
    Private Sub ImportDetailsOfAuditors()
        Const ThisProc As String = "PanelAuditor_BtnDetailSave_Click"
        On Error GoTo Err_Handler

        Dim com As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dtRow As DataRow
        Dim comm As SqlCommandBuilder
        Dim trn As SqlTransaction = Nothing

        Dim StandardDesc As String

        Dim j As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Without YearDetail in the filter, every auditor row for this company, FY and report type
        ' is removed whatever its YearDetail. The rows written back all get YearDetail equal to
        ' strFY.
        StrSql = "Delete From [DetailsRegardingAuditors] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trn = cnDraleTix.BeginTransaction()
        com = New SqlCommand(StrSql, cnDraleTix, trn)
        com.Parameters.AddWithValue("@FY", strFY)
        com.ExecuteNonQuery()

        StrSql = "Select * From [DetailsRegardingAuditors] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trn
        adp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adp.Fill(ds, "DetailsRegardingAuditors")
        dt = ds.Tables("DetailsRegardingAuditors")

        For j = 4 To Sheet.Rows.Count
            StandardDesc = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            ' The firm name in column 1 is the stop marker. A row with a blank firm but other
            ' filled cells ends the import there.
            If StandardDesc = "" Then
                Exit For
            End If

            dtRow = dt.NewRow
            dtRow("CompanyID") = intCompanyID
            dtRow("FY") = strFY
            dtRow("YearDetail") = strFY
            dtRow("ReportType") = intNatureOfReport
            dtRow("NameOfAuditFirm") = StandardDesc
            ' Columns 2 to 8 are stored as displayed text, untrimmed, so blank cells become empty
            ' strings rather than nulls.
            dtRow("NameOfAuditorSigningReport") = CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("MembershipNumberOfAuditor") = CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("AddressOfAuditors") = CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("PermanentAccountNumberOfAuditorOrAuditorsFirm") = CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("SRNOfForm23B") = CType(Sheet.Cells(j, 6), Microsoft.Office.Interop.Excel.Range).Text.ToString
            ' Dates also go in as displayed text, so the stored value follows the cell's number
            ' format. The same date shown in two formats gives two different strings.
            dtRow("DateOfSigningAuditReportByAuditors") = CType(Sheet.Cells(j, 7), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("DateOfSigningOfBalanceSheetByAuditors") = CType(Sheet.Cells(j, 8), Microsoft.Office.Interop.Excel.Range).Text.ToString

            dt.Rows.Add(dtRow)
        Next

        comm = New SqlCommandBuilder
        comm = New SqlCommandBuilder(adp)
        adp.InsertCommand = comm.GetInsertCommand()
        adp.InsertCommand.Transaction = trn
        ' Each added row becomes one insert under trn; if any insert fails, the handler rolls back
        ' the delete as well.
        adp.Update(dt)
        trn.Commit()

        blnUploadStatus = True

ExitHere:
        Exit Sub

Err_Handler:
        Call LogError(Err.Description, ThisProc)
        RollbackTransaction(trn)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Replaces the directors signing the board report for the company, FY and report type. Column
    ''' 1 is both the first name and the stop marker, taken as typed, and columns 2 to 6 follow as
    ''' text.
    ''' </summary>
    Private Sub ImportDetailsOfDirectorReport()
        Const ThisProc As String = "PanelDirectorReport_BtnDetailSave_Click"
        On Error GoTo Err_Handler

        Dim com As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dtRow As DataRow
        Dim comm As SqlCommandBuilder
        Dim trn As SqlTransaction = Nothing

        Dim StandardDesc As String

        Dim j As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The table name contains a hyphen, hence the brackets; as with auditors, the key omits
        ' YearDetail.
        StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trn = cnDraleTix.BeginTransaction()
        com = New SqlCommand(StrSql, cnDraleTix, trn)
        com.Parameters.AddWithValue("@FY", strFY)
        com.ExecuteNonQuery()

        StrSql = "Select * From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trn
        adp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        ' The DataSet table name is a local label that differs from the database table and only
        ' has to match the lookup on the next line. The builder takes the real table from the
        ' select text.
        adp.Fill(ds, "DetailsOfDirectorsSigningBoardReport")
        dt = ds.Tables("DetailsOfDirectorsSigningBoardReport")

        For j = 4 To Sheet.Rows.Count
            StandardDesc = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If StandardDesc = "" Then
                Exit For
            End If

            dtRow = dt.NewRow
            dtRow("CompanyID") = intCompanyID
            dtRow("FY") = strFY
            dtRow("YearDetail") = strFY
            dtRow("ReportType") = intNatureOfReport
            dtRow("FirstNameOfDirector") = StandardDesc
            dtRow("MiddleNameOfDirector") = CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("LastNameOfDirector") = CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("DesignationOfDirector") = CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("DirectorIdentificationNumberOfDirector") = CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString
            ' The signing date is stored as displayed text, as with the auditor dates.
            dtRow("DateOfSigningBoardReport") = CType(Sheet.Cells(j, 6), Microsoft.Office.Interop.Excel.Range).Text.ToString

            dt.Rows.Add(dtRow)
        Next

        comm = New SqlCommandBuilder
        comm = New SqlCommandBuilder(adp)
        adp.InsertCommand = comm.GetInsertCommand()
        adp.InsertCommand.Transaction = trn
        adp.Update(dt)
        trn.Commit()

        blnUploadStatus = True

ExitHere:
        Exit Sub

Err_Handler:
        Call LogError(Err.Description, ThisProc)
        RollbackTransaction(trn)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Replaces the current-year product and service rows. Column 1 goes through the label lookup,
    ''' and the result, not the raw label, lands in ITCNumberOfProduct.
    ''' </summary>
    Private Sub ImportCYDetailsOfGeneralInformation()
        Const ThisProc As String = "PanelGeneralInformation_BtnDetailSave_Click"
        On Error GoTo Err_Handler

        Dim intSlNo As Integer

        Dim com As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dtRow As DataRow
        Dim comm As SqlCommandBuilder
        Dim trn As SqlTransaction = Nothing

        Dim StandardDesc As String
        Dim ElementName As String

        Dim j As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The key is CompanyID, FY and ReportType with FY bound to strFY, so all of this FY's rows
        ' are replaced regardless of YearDetail.
        StrSql = "Delete From [DetailsOfGeneralInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trn = cnDraleTix.BeginTransaction()
        com = New SqlCommand(StrSql, cnDraleTix, trn)
        com.Parameters.AddWithValue("@FY", strFY)
        com.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfGeneralInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trn
        adp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adp.Fill(ds, "DetailsOfGeneralInformation")
        dt = ds.Tables("DetailsOfGeneralInformation")

        intSlNo = 0
        For j = 4 To Sheet.Rows.Count
            StandardDesc = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'").Length > 0 Then
                ElementName = CType(dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                ElementName = StandardDesc.Trim
            End If
            If ElementName = "" Then
                Exit For
            End If

            dtRow = dt.NewRow
            dtRow("CompanyID") = intCompanyID
            dtRow("FY") = strFY
            dtRow("YearDetail") = strFY
            dtRow("ReportType") = intNatureOfReport
            ' A code with no label match is stored exactly as typed, after trimming.
            dtRow("ITCNumberOfProduct") = ElementName
            dtRow("DescriptionOfProductOrServices") = CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("UnitOfMeasurementOfPrincipalProductOrServices") = CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            ' Turnover and quantity go in as displayed text rather than through Val as in the
            ' segment import, so a cell showing 1,250.00 is passed on with its comma.
            dtRow("TurnoverOfPrincipalProductOrServices") = CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("QuantityOfPrincipalProductOrServices") = CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString

            dt.Rows.Add(dtRow)
        Next

        comm = New SqlCommandBuilder
        comm = New SqlCommandBuilder(adp)
        adp.InsertCommand = comm.GetInsertCommand()
        adp.InsertCommand.Transaction = trn
        adp.Update(dt)
        trn.Commit()

        blnUploadStatus = True

ExitHere:
        Exit Sub

Err_Handler:
        Call LogError(Err.Description, ThisProc)
        RollbackTransaction(trn)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Same import as the current-year routine, but the rows are filed with FY and YearDetail both
    ''' equal to strPreviousYear. It therefore replaces the previous year's own rows, while
    ''' ImportPYDetailsOfNotesSecondarySeg keeps FY at strFY and sets only YearDetail to
    ''' strPreviousYear.
    ''' </summary>
    Private Sub ImportPYDetailsOfGeneralInformation()
        ' Shares its log label with the current-year routine, so a log entry does not show which
        ' of the two raised it.
        Const ThisProc As String = "PanelGeneralInformation_BtnDetailSave_Click"
        On Error GoTo Err_Handler

        Dim intSlNo As Integer

        Dim com As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dtRow As DataRow
        Dim comm As SqlCommandBuilder
        Dim trn As SqlTransaction = Nothing

        Dim StandardDesc As String
        Dim ElementName As String

        Dim j As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfGeneralInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trn = cnDraleTix.BeginTransaction()
        com = New SqlCommand(StrSql, cnDraleTix, trn)
        ' Here @FY carries strPreviousYear; the concatenated CompanyID and ReportType parts are
        ' the same as in the current-year routine.
        com.Parameters.AddWithValue("@FY", strPreviousYear)
        com.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfGeneralInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trn
        adp.SelectCommand.Parameters.AddWithValue("@FY", strPreviousYear)
        adp.Fill(ds, "DetailsOfGeneralInformation")
        dt = ds.Tables("DetailsOfGeneralInformation")

        intSlNo = 0
        For j = 4 To Sheet.Rows.Count
            StandardDesc = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'").Length > 0 Then
                ElementName = CType(dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                ElementName = StandardDesc.Trim
            End If
            If ElementName = "" Then
                Exit For
            End If

            dtRow = dt.NewRow
            dtRow("CompanyID") = intCompanyID
            ' FY and YearDetail must both match the delete's key, or a repeated import would leave
            ' the earlier rows in place.
            dtRow("FY") = strPreviousYear
            dtRow("YearDetail") = strPreviousYear
            dtRow("ReportType") = intNatureOfReport
            dtRow("ITCNumberOfProduct") = ElementName
            dtRow("DescriptionOfProductOrServices") = CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("UnitOfMeasurementOfPrincipalProductOrServices") = CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("TurnoverOfPrincipalProductOrServices") = CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("QuantityOfPrincipalProductOrServices") = CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString

            dt.Rows.Add(dtRow)
        Next

        comm = New SqlCommandBuilder
        comm = New SqlCommandBuilder(adp)
        adp.InsertCommand = comm.GetInsertCommand()
        adp.InsertCommand.Transaction = trn
        adp.Update(dt)
        trn.Commit()

        blnUploadStatus = True

ExitHere:
        Exit Sub

Err_Handler:
        Call LogError(Err.Description, ThisProc)
        RollbackTransaction(trn)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Replaces the signing directors for the current FY. Unlike ImportDetailsOfDirectorReport,
    ''' column 1 passes through the label lookup before it becomes FirstNameOfDirector, and column 6
    ''' fills the balance-sheet signing date.
    ''' </summary>
    Private Sub ImportCYDetailsOfSignatoriesDiscOfDirector()
        Const ThisProc As String = "PanelSignatoriesDisclosures_BtnDetailSave_Click"
        On Error GoTo Err_Handler

        Dim intSlNo As Integer

        Dim com As SqlCommand
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dtRow As DataRow
        Dim comm As SqlCommandBuilder
        Dim trn As SqlTransaction = Nothing

        Dim StandardDesc As String
        Dim ElementName As String

        Dim j As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' A different table from the board-report routine, keyed the same way on CompanyID, FY and
        ' ReportType with no YearDetail.
        StrSql = "Delete From [DetailsOfSignatoriesDirector] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trn = cnDraleTix.BeginTransaction()
        com = New SqlCommand(StrSql, cnDraleTix, trn)
        com.Parameters.AddWithValue("@FY", strFY)
        com.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfSignatoriesDirector] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trn
        adp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adp.Fill(ds, "DetailsOfSignatoriesDirector")
        dt = ds.Tables("DetailsOfSignatoriesDirector")

        intSlNo = 0
        For j = 4 To Sheet.Rows.Count
            StandardDesc = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            ' A first name equal to some StandardLabel in dtLabelDefination is replaced by that
            ' label's ElementName; any other name passes through trimmed.
            If dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'").Length > 0 Then
                ElementName = CType(dtLabelDefination.Select("StandardLabel ='" & StandardDesc.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                ElementName = StandardDesc.Trim
            End If
            If ElementName = "" Then
                Exit For
            End If

            dtRow = dt.NewRow
            dtRow("CompanyID") = intCompanyID
            dtRow("FY") = strFY
            dtRow("YearDetail") = strFY
            dtRow("ReportType") = intNatureOfReport
            dtRow("FirstNameOfDirector") = ElementName
            dtRow("MiddleNameOfDirector") = CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("LastNameOfDirector") = CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("DesignationOfDirector") = CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtRow("DirectorIdentificationNumberOfDirector") = CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString
            ' Column 6 is stored as displayed text, so its value depends on the cell's format, as
            ' with the other date columns.
            dtRow("DateOfSigningOfBalanceSheetByDirector") = CType(Sheet.Cells(j, 6), Microsoft.Office.Interop.Excel.Range).Text.ToString

            dt.Rows.Add(dtRow)
        Next

        comm = New SqlCommandBuilder
        comm = New SqlCommandBuilder(adp)
        adp.InsertCommand = comm.GetInsertCommand()
        adp.InsertCommand.Transaction = trn
        ' All rows are inserted under trn before the commit, so a failure on any one leaves the
        ' previous signatories in place.
        adp.Update(dt)
        trn.Commit()

        blnUploadStatus = True

ExitHere:
        Exit Sub

Err_Handler:
        Call LogError(Err.Description, ThisProc)
        RollbackTransaction(trn)
        Resume ExitHere
    End Sub
End Class
