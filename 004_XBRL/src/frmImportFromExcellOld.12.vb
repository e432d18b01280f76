' Loads worksheet rows into SQL Server tables for director and manager signatory details and for
' the auditors' and directors' disclosure reports. Every method follows the same path: reopen the
' shared cnDraleTix connection if needed, delete the existing rows for the current company,
' financial year and report type, fill an adapter with the same filter to get the table's columns,
' build one DataRow per worksheet row, and let a SqlCommandBuilder-generated insert write them
' through Update. The methods read form-level state that the caller must set first: Sheet,
' dtLabelDefination, dtBusinessRule, intCompanyID, strFY, strPreviousYear and intNatureOfReport.
' They report the outcome through blnUploadStatus.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

#Region " DirectorsReport"

    ''' <summary>
    ''' Replaces the previous-year director signatory rows with rows read from the sheet, starting
    ''' at row 4. Rows are keyed by the current FY, with YearDetail set to strPreviousYear, so a
    ''' current-year import into the same table does not delete these rows.
    ''' </summary>
    Private Sub ImportPYDetailsOfSignatoriesDiscOfDirector()
        On Error GoTo Err_Handler
        Dim daDetailsOfSignaturies As SqlDataAdapter, drDetailsOfSigna As DataRow
        Dim dsDetailsOfSignaturies As DataSet, dtDetailsOfSignaturies As DataTable
        Dim ir As Integer, strElementNameForImportFY As String, strExcelElName As String

        dsDetailsOfSignaturies = New DataSet
        dtDetailsOfSignaturies = New DataTable
        ' Only a closed or broken connection is replaced, and the new one comes from
        ' strRegConnectionString. An open shared connection is reused as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ''''' For Importing Previous Year Data
        StrSql = "Delete From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID And FY = @FY" & _
                    " And ReportType = @ReportType And YearDetail = @YearDetail"
        ' Everything that follows runs on this transaction. Because of that, the select command
        ' and the generated insert command must be given the transaction too, or SqlClient refuses
        ' to run them on this connection.
        Dim trnImport As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmd As New SqlCommand(StrSql, cnDraleTix, trnImport)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If() turns a Nothing year into an empty string, so the parameter always carries a value.
        ' A Nothing year then matches only rows whose FY is empty.
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        ' The delete runs before any insert, inside the same transaction as the inserts. If a
        ' later step fails, the handler rolls the transaction back, so the old rows stay in place.
        cmd.ExecuteNonQuery()
        ' The select uses the same filter as the delete and runs in the same transaction, so it
        ' normally returns no rows. Its purpose is to give the DataTable the table's schema and to
        ' give the command builder a select to derive the insert from.
        StrSql = "Select * From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID And FY = @FY" & _
                " And ReportType = @ReportType And YearDetail = @YearDetail"
        daDetailsOfSignaturies = New SqlDataAdapter(StrSql, cnDraleTix)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daDetailsOfSignaturies.SelectCommand.Transaction = trnImport
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        daDetailsOfSignaturies.Fill(dsDetailsOfSignaturies, "DetailsOfSignatoriesDirector")
        'Add Details mannually
        dtDetailsOfSignaturies = dsDetailsOfSignaturies.Tables("DetailsOfSignatoriesDirector")
        ' Sheet.Rows.Count covers the whole worksheet. In practice the loop ends at the first row
        ' whose column 1 resolves to an empty string.
        For ir = 4 To Sheet.Rows.Count
            strExcelElName = Trim(CType(Sheet.Cells(ir, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            ' The label in column 1 is looked up in dtLabelDefination by StandardLabel, and single
            ' quotes are doubled for the Select filter syntax. For example, a label O'Neil becomes
            ' 'O''Neil'. When a match is found, its ElementName is used; otherwise the trimmed
            ' label itself is used.
            If dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameForImportFY = dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementNameForImportFY = strExcelElName.Trim
            End If
            ' A blank first cell marks the end of the data, so no rows beyond it are imported,
            ' even if later rows hold values.
            If strElementNameForImportFY = "" Then Exit For
            drDetailsOfSigna = dtDetailsOfSignaturies.NewRow
            drDetailsOfSigna("CompanyID") = intCompanyID
            drDetailsOfSigna("FY") = strFY
            drDetailsOfSigna("YearDetail") = strPreviousYear
            drDetailsOfSigna("ReportType") = intNatureOfReport
            ' The mapped column 1 value becomes the first name. Columns 2 to 6 are copied as their
            ' displayed cell text, with no conversion.
            drDetailsOfSigna("FirstNameOfDirector") = strElementNameForImportFY
            drDetailsOfSigna("MiddleNameOfDirector") = CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("LastNameOfDirector") = CType(Sheet.Cells(ir, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("DesignationOfDirector") = CType(Sheet.Cells(ir, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("DirectorIdentificationNumberOfDirector") = CType(Sheet.Cells(ir, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("DateOfSigningOfBalanceSheetByDirector") = CType(Sheet.Cells(ir, 6), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtDetailsOfSignaturies.Rows.Add(drDetailsOfSigna)
        Next
        ' Creating the builder on the adapter is what supplies the adapter's insert command.
        ' Update then inserts every row added above, because they are all in the Added state.
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daDetailsOfSignaturies)
        cb.GetInsertCommand().Transaction = trnImport
        daDetailsOfSignaturies.Update(dtDetailsOfSignaturies)
        trnImport.Commit()
        ' This is reached only when the update succeeds. Any error skips it, and the handler
        ' resets the flag to False.
        blnUploadStatus = True
Err_Exit:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        blnUploadStatus = False
        ' After Commit or an earlier Rollback, the transaction's Connection becomes Nothing.
        ' Checking it keeps the handler from rolling back a finished transaction. If the error
        ' came before BeginTransaction, trnImport is still Nothing and nothing is rolled back.
        If Not trnImport Is Nothing AndAlso Not trnImport.Connection Is Nothing Then trnImport.Rollback()
        Resume Err_Exit
    End Sub

    ''' <summary>
    ''' Imports current-year manager signatory rows from row 4 onward. Columns 1 to 5 map to first,
    ''' second and last name, PAN and signing date. YearDetail is set to strFY, which keeps these
    ''' rows apart from the previous-year manager rows.
    ''' </summary>
    Private Sub ImportCYDetailsOfSignatoriesDiscOfManager()
        On Error GoTo Err_Handler
        Dim daDetailsOfSignaturies As SqlDataAdapter, drDetailsOfSigna As DataRow
        Dim dsDetailsOfSignaturies As DataSet, dtDetailsOfSignaturies As DataTable
        Dim ir As Integer, strElementNameForImportFY As String, strExcelElName As String

        dsDetailsOfSignaturies = New DataSet
        dtDetailsOfSignaturies = New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' This delete and the insert below run as separate autocommit statements, with no
        ' transaction. The delete is therefore committed before any row is read from the sheet.
        StrSql = "Delete From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY" & _
                    " And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Both the delete and the select filter YearDetail on strFY, so only rows that an earlier
        ' current-year import stored are replaced.
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY" & _
                " And ReportType = @ReportType And YearDetail = @YearDetail"
        daDetailsOfSignaturies = New SqlDataAdapter(StrSql, cnDraleTix)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        daDetailsOfSignaturies.Fill(dsDetailsOfSignaturies, "DetailsOfSignatoriesManager")
        'Add Details mannually
        dtDetailsOfSignaturies = dsDetailsOfSignaturies.Tables("DetailsOfSignatoriesManager")
        For ir = 4 To Sheet.Rows.Count
            strExcelElName = Trim(CType(Sheet.Cells(ir, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameForImportFY = dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementNameForImportFY = strExcelElName.Trim
            End If
            If strElementNameForImportFY = "" Then Exit For
            drDetailsOfSigna = dtDetailsOfSignaturies.NewRow
            drDetailsOfSigna("CompanyID") = intCompanyID
            drDetailsOfSigna("FY") = strFY
            drDetailsOfSigna("YearDetail") = strFY
            drDetailsOfSigna("ReportType") = intNatureOfReport
            drDetailsOfSigna("FirstNameOfManager") = strElementNameForImportFY
            drDetailsOfSigna("SecondNameOfManager") = CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("LastNameOfManager") = CType(Sheet.Cells(ir, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("PermanentAccountNumberOfManager") = CType(Sheet.Cells(ir, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("DateOfSigningOfBalanceSheetByManager") = CType(Sheet.Cells(ir, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtDetailsOfSignaturies.Rows.Add(drDetailsOfSigna)
        Next
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daDetailsOfSignaturies)
        ' No transaction is attached here, so the builder's insert command runs on the connection
        ' directly.
        daDetailsOfSignaturies.Update(dtDetailsOfSignaturies)
        blnUploadStatus = True
Err_Exit:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        ' Resume Err_Exit clears the error and leaves the method. blnUploadStatus is not changed
        ' in this path, so it keeps whatever value it had before the call.
        Resume Err_Exit
    End Sub

    ''' <summary>
    ''' Previous-year counterpart of the current-year manager import. It reads the same five columns
    ''' from row 4 onward, but it filters on and stores strPreviousYear as YearDetail.
    ''' </summary>
    Private Sub ImportPYDetailsOfSignatoriesDiscOfManager()
        On Error GoTo Err_Handler
        Dim daDetailsOfSignaturies As SqlDataAdapter, drDetailsOfSigna As DataRow
        Dim dsDetailsOfSignaturies As DataSet, dtDetailsOfSignaturies As DataTable
        Dim ir As Integer, strElementNameForImportFY As String, strExcelElName As String

        dsDetailsOfSignaturies = New DataSet
        dtDetailsOfSignaturies = New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ''''' For Importing Previous Year Data
        StrSql = "Delete From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY" & _
                    " And ReportType = @ReportType And YearDetail = @YearDetail"
        ' This method runs without a transaction, like the current-year manager import. The delete
        ' is committed on its own before the sheet is read.
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY" & _
                " And ReportType = @ReportType And YearDetail = @YearDetail"
        daDetailsOfSignaturies = New SqlDataAdapter(StrSql, cnDraleTix)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daDetailsOfSignaturies.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        daDetailsOfSignaturies.Fill(dsDetailsOfSignaturies, "DetailsOfSignatoriesManager")
        'Add Details mannually
        dtDetailsOfSignaturies = dsDetailsOfSignaturies.Tables("DetailsOfSignatoriesManager")
        For ir = 4 To Sheet.Rows.Count
            strExcelElName = Trim(CType(Sheet.Cells(ir, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameForImportFY = dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementNameForImportFY = strExcelElName.Trim
            End If
            If strElementNameForImportFY = "" Then Exit For
            drDetailsOfSigna = dtDetailsOfSignaturies.NewRow
            drDetailsOfSigna("CompanyID") = intCompanyID
            drDetailsOfSigna("FY") = strFY
            ' Each row is tagged with the current FY and the previous year. This pair is the key
            ' that the delete above and the next previous-year import match on.
            drDetailsOfSigna("YearDetail") = strPreviousYear
            drDetailsOfSigna("ReportType") = intNatureOfReport
            drDetailsOfSigna("FirstNameOfManager") = strElementNameForImportFY
            drDetailsOfSigna("SecondNameOfManager") = CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("LastNameOfManager") = CType(Sheet.Cells(ir, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("PermanentAccountNumberOfManager") = CType(Sheet.Cells(ir, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            drDetailsOfSigna("DateOfSigningOfBalanceSheetByManager") = CType(Sheet.Cells(ir, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString
            dtDetailsOfSignaturies.Rows.Add(drDetailsOfSigna)
        Next
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daDetailsOfSignaturies)
        daDetailsOfSignaturies.Update(dtDetailsOfSignaturies)
        blnUploadStatus = True
Err_Exit:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        Resume Err_Exit
    End Sub

#End Region

#Region "DisclosuresAuditorsReport / Form 22 Report"
    ''' <summary>
    ''' Imports auditors' report disclosures as element and value pairs, one per sheet row starting
    ''' at row 1. Rows are keyed only by company, FY and report type, with no YearDetail. Element
    ''' names ending in Abstract are skipped.
    ''' </summary>
    Private Sub ImportDisclosureOfAuditorReport()
        On Error GoTo Err_Handler
        Dim daAuditorsReport As SqlDataAdapter, drAuditorsReport As DataRow
        Dim dsAuditorsReport As DataSet, dtAuditorsReport As DataTable
        Dim ir As Integer, strElementNameForImportFY As String, strExcelElName As String

        dsAuditorsReport = New DataSet
        dtAuditorsReport = New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' This delete has no YearDetail filter, so it clears every row for the company, FY and
        ' report type before the new rows are inserted in the same transaction.
        StrSql = "Delete From [DisclosuresAuditorsReport] Where CompanyID = @CompanyID And FY = @FY" & _
                    " And ReportType = @ReportType"
        Dim trnImport As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmd As New SqlCommand(StrSql, cnDraleTix, trnImport)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [DisclosuresAuditorsReport] Where CompanyID = @CompanyID And FY = @FY" & _
                " And ReportType = @ReportType"
        daAuditorsReport = New SqlDataAdapter(StrSql, cnDraleTix)
        daAuditorsReport.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daAuditorsReport.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daAuditorsReport.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daAuditorsReport.SelectCommand.Transaction = trnImport
        daAuditorsReport.Fill(dsAuditorsReport, "DisclosuresAuditorsReport")
        'Add Details mannually
        dtAuditorsReport = dsAuditorsReport.Tables("DisclosuresAuditorsReport")
        ' No header rows are skipped here. Row 1 is treated as data, and the loop stops at the
        ' first blank element.
        For ir = 1 To Sheet.Rows.Count
            strExcelElName = Trim(CType(Sheet.Cells(ir, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameForImportFY = dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementNameForImportFY = strExcelElName.Trim
            End If
            If strElementNameForImportFY = "" Then Exit For
            ' Right(name, 8) compared in uppercase catches abstract headings in any casing. For
            ' example, DisclosureAbstract gives ABSTRACT and is skipped. A name shorter than 8
            ' characters is compared whole.
            If UCase(VB.Right(strElementNameForImportFY, 8)) <> "ABSTRACT" Then
                drAuditorsReport = dtAuditorsReport.NewRow
                drAuditorsReport("CompanyID") = intCompanyID
                drAuditorsReport("FY") = strFY
                drAuditorsReport("ElementName") = strElementNameForImportFY
                ' This looks up the element's business rule row. If none exists, the value is
                ' stored as for a non-numeric element.
                Dim drRule() As DataRow = dtBusinessRule.Select("ElementName ='" & strElementNameForImportFY.Replace("'", "''") & "'")
                ' The value is read from Value2, the cell's underlying value, rather than from its
                ' displayed text. For decimal or monetary elements, commas are stripped, so text
                ' such as 1,250,000 is stored as 1250000. Other types keep the trimmed value as it
                ' is. An empty cell yields an empty string.
                If drRule.Length > 0 AndAlso (drRule(0)("DataType") = "decimal" _
                            Or drRule(0)("DataType") = "monetary") Then
                    drAuditorsReport("CYAmount") = Replace(Trim(CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Value2), ",", "")
                Else
                    drAuditorsReport("CYAmount") = Trim(CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Value2)
                End If
                drAuditorsReport("ReportType") = intNatureOfReport

                dtAuditorsReport.Rows.Add(drAuditorsReport)
            End If
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daAuditorsReport)
        ' The insert must join trnImport. Without this, Update would fail on a connection that has
        ' a pending transaction, and the handler would roll back the delete.
        cb.GetInsertCommand().Transaction = trnImport
        daAuditorsReport.Update(dtAuditorsReport)
        trnImport.Commit()
        blnUploadStatus = True
Err_Exit:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "FrmDisclosuresAuditorsReport_btnSave_Click")
        blnUploadStatus = False
        If Not trnImport Is Nothing AndAlso Not trnImport.Connection Is Nothing Then trnImport.Rollback()
        Resume Err_Exit

    End Sub
#End Region

#Region "Disclosures DirectorsReport"

    ''' <summary>
    ''' Imports directors' report disclosures in the same shape as the auditors' report: element
    ''' names from column 1, abstract rows skipped, and values from column 2. It writes to
    ''' DisclosuresDirectorReport without a transaction.
    ''' </summary>
    Private Sub ImportDisclosureDirectosReport()
        On Error GoTo Err_Handler
        Dim daDirectorsReport As SqlDataAdapter, drDirectorsReport As DataRow
        Dim dsDirectorsReport As DataSet, dtDirectorsReport As DataTable
        Dim ir As Integer, strElementNameForImportFY As String, strExcelElName As String

        dsDirectorsReport = New DataSet
        dtDirectorsReport = New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' This delete is committed immediately and covers every row for the company, FY and report
        ' type, because it has no YearDetail column in the filter.
        StrSql = "Delete From [DisclosuresDirectorReport] Where CompanyID = @CompanyID And FY = @FY" & _
                    " And ReportType = @ReportType"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [DisclosuresDirectorReport] Where CompanyID = @CompanyID And FY = @FY" & _
                " And ReportType = @ReportType"
        daDirectorsReport = New SqlDataAdapter(StrSql, cnDraleTix)
        daDirectorsReport.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daDirectorsReport.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daDirectorsReport.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daDirectorsReport.Fill(dsDirectorsReport, "DisclosuresDirectorReport")
        'Add Details mannually
        dtDirectorsReport = dsDirectorsReport.Tables("DisclosuresDirectorReport")
        ' The reading starts at row 1 and ends at the first row whose element resolves to an empty
        ' string, the same as in the auditors' import.
        For ir = 1 To Sheet.Rows.Count
            strExcelElName = Trim(CType(Sheet.Cells(ir, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementNameForImportFY = dtLabelDefination.Select("StandardLabel ='" & strExcelElName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementNameForImportFY = strExcelElName.Trim
            End If
            If strElementNameForImportFY = "" Then Exit For
            If UCase(VB.Right(strElementNameForImportFY, 8)) <> "ABSTRACT" Then
                drDirectorsReport = dtDirectorsReport.NewRow
                drDirectorsReport("CompanyID") = intCompanyID
                drDirectorsReport("FY") = strFY
                drDirectorsReport("ElementName") = strElementNameForImportFY
                ' This follows the same business rule lookup as the auditors' report. An element
                ' missing from dtBusinessRule is stored as for a non-numeric element.
                Dim drRule() As DataRow = dtBusinessRule.Select("ElementName='" & strElementNameForImportFY.Replace("'", "''") & "'")
                If drRule.Length > 0 AndAlso (drRule(0)("DataType") = "decimal" _
                            Or drRule(0)("DataType") = "monetary") Then
                    drDirectorsReport("CYAmount") = Replace(Trim(CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Value2), ",", "")
                Else
                    drDirectorsReport("CYAmount") = Trim(CType(Sheet.Cells(ir, 2), Microsoft.Office.Interop.Excel.Range).Value2)
                End If
                drDirectorsReport("ReportType") = intNatureOfReport

                dtDirectorsReport.Rows.Add(drDirectorsReport)
            End If
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daDirectorsReport)
        ' Rows are inserted one by one through the builder's insert command on the bare
        ' connection. If the insert fails partway, the rows written before the failure stay in the
        ' table.
        daDirectorsReport.Update(dtDirectorsReport)
        blnUploadStatus = True
Err_Exit:
        Exit Sub
Err_Handler:
        ' Resume Err_Exit clears the error and exits. blnUploadStatus is left untouched here,
        ' unlike in the transactional methods, which set it to False.
        LogError(Err.Description, "FrmDisclosuresDirectorsReport_BtnDDRSave_Click")
        Resume Err_Exit

    End Sub


#End Region

End Class
