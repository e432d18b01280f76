' Reads rows from an Excel worksheet into SQL Server tables for one company, financial year and
' report type. The tables cover primary and secondary segment details, auditors, and directors
' signing the board report. Each method opens the shared cnDraleTix if it is closed or broken, and
' deletes the stored rows that match the key. It then selects with the same key to get an empty
' table with the right columns, and builds one DataRow per sheet row from row 4 down to the first
' blank label. Those rows are inserted by da.Update through a SqlCommandBuilder. The segment
' methods map each label to an element name through dtLabelDefination, the auditor and director
' methods store cell text as read, and every method sets blnUploadStatus to True only when Update
' returns without throwing.
Imports System.Data.SqlClient

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the previous-year primary segment rows: YearDetail is strPreviousYear in the
    ''' delete, the select and every new row, while FY stays strFY. It is the only method here that
    ''' puts the delete and the insert in one transaction.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesPrimarySeg()
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String

        ' The connection is replaced only when Closed or Broken. Any other state reuses the shared
        ' cnDraleTix as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The delete and the select below share one filter, so the select always returns an empty
        ' table. It is run only to get the column schema for NewRow and to give the command
        ' builder an insert statement. The delete runs in the same transaction as da.Update, so if
        ' anything fails before the commit, the old rows for this company, year and report type are kept.
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ' The command is built with tran because SqlClient will not run a command on a connection
        ' with a pending local transaction unless that command's Transaction is set to it.
        Dim cmd As New SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)

        ' Fill needs tran on the select for that same reason, and inside the transaction the
        ' select also sees the uncommitted delete.
        da.SelectCommand.Transaction = tran
        da.Fill(ds, "NotesSegmentReportingDetailsOfPrimarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfPrimarySegment")

        ' The first three rows are never read. The loop ends at the first row whose element name
        ' is empty, so rows below a blank label are ignored. If no blank label is met, the loop
        ' runs to Sheet.Rows.Count.
        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(CType(Sheet.Cells(i, 1), Microsoft.Office.Interop.Excel.Range).Text, String).ToString)

            ' Single quotes are doubled so the label can sit inside the filter literal. For
            ' example, Segment A's becomes StandardLabel ='Segment A''s'. On a match, the
            ' ElementName of the first matching row is used. With no match, the trimmed label
            ' itself is stored as the segment name.
            If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strLabel.Trim
            End If
            ' The test is on the element name and not the raw label, so a definition row whose
            ' ElementName is empty also ends the import.
            If strElementName = "" Then Exit For

            ' NewRow takes its columns from the schema that the empty Fill brought back, so the
            ' column names below must exist in the table.
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear
            dr("ReportType") = intNatureOfReport

            dr("NameOfPrimaryReportableSegment") = strElementName
            ' Columns 2 to 16 are read from Value, not Text, and passed through Val, which returns
            ' a Double. A numeric cell of 1500.5 gives 1500.5, text "12 Cr" gives 12, and text
            ' with no leading number gives 0.
            dr("RevenuesFromExternalCustomers") = Val(CType(Sheet.Cells(i, 2), Microsoft.Office.Interop.Excel.Range).Value)
            dr("RevenuesFromTransactionsWithOtherOperatingSegmentsOfSameEntity") = Val(CType(Sheet.Cells(i, 3), Microsoft.Office.Interop.Excel.Range).Value)
            dr("RevenuesFromSegment") = Val(CType(Sheet.Cells(i, 4), Microsoft.Office.Interop.Excel.Range).Value)
            dr("InterestIncomeFromSegment") = Val(CType(Sheet.Cells(i, 5), Microsoft.Office.Interop.Excel.Range).Value)
            dr("InterestExpenseAttributableToSegment") = Val(CType(Sheet.Cells(i, 6), Microsoft.Office.Interop.Excel.Range).Value)
            dr("DepreciationAndAmortisationExpenseAttributableToSegment") = Val(CType(Sheet.Cells(i, 7), Microsoft.Office.Interop.Excel.Range).Value)
            dr("OtherMaterialItemsOfIncomeExpenseAttributableToSegment") = Val(CType(Sheet.Cells(i, 8), Microsoft.Office.Interop.Excel.Range).Value)
            dr("OtherMaterialNoncashItemsAttributableToSegment") = Val(CType(Sheet.Cells(i, 9), Microsoft.Office.Interop.Excel.Range).Value)
            dr("ProfitLossBeforeExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells(i, 10), Microsoft.Office.Interop.Excel.Range).Value)
            dr("ExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells(i, 11), Microsoft.Office.Interop.Excel.Range).Value)
            dr("ProvisionForTaxationAttributableToSegment") = Val(CType(Sheet.Cells(i, 12), Microsoft.Office.Interop.Excel.Range).Value)
            dr("ProfitLossAttributableToSegment") = Val(CType(Sheet.Cells(i, 13), Microsoft.Office.Interop.Excel.Range).Value)
            dr("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(i, 14), Microsoft.Office.Interop.Excel.Range).Value)
            dr("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(i, 15), Microsoft.Office.Interop.Excel.Range).Value)
            dr("LiabilitiesAttributableToSegment") = Val(CType(Sheet.Cells(i, 16), Microsoft.Office.Interop.Excel.Range).Value)

            dt.Rows.Add(dr)
        Next

        Dim cb As New SqlCommandBuilder
        ' The builder reads the single table and the columns from the select, and produces an
        ' INSERT with one parameter per column.
        cb = New SqlCommandBuilder(da)
        ' The insert is fetched explicitly so it can be tied to tran on the next line. Without
        ' that, Update would fail because of the open transaction.
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = tran

        ' Every row added in the loop is in the Added state, so Update issues one INSERT per row.
        ' With no rows, it inserts nothing and the commit leaves the table without rows for this
        ' key.
        da.Update(dt)
        tran.Commit()
        Catch
            ' Rollback undoes the delete and any inserts already made. Throw then passes the
            ' original exception up, so blnUploadStatus is not set.
            tran.Rollback()
            Throw
        End Try
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Replaces the current-year secondary segment rows, with strFY used for both FY and
    ''' YearDetail. There is no transaction: the delete takes effect at once, so if a later step
    ''' throws, the rows for this key are already gone and none are inserted.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesSecondarySeg()
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)

        ' The select again matches only the rows just deleted, so it returns no rows. It supplies
        ' the column schema and the source for the command builder.
        da.Fill(ds, "NotesSegmentReportingDetailsOfSecondarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfSecondarySegment")

        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(CType(Sheet.Cells(i, 1), Microsoft.Office.Interop.Excel.Range).Text, String).ToString)

            ' Same label lookup as the primary import: quotes are doubled, the first matching
            ' ElementName is used, and an unmatched label is stored as it is.
            If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strLabel.Trim
            End If
            If strElementName = "" Then Exit For

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport

            ' Only sheet columns 2 to 4 are read for a secondary segment, each through Val as in
            ' the primary import. Any columns further right are not used.
            dr("NameOfSecondaryReportableSegment") = strElementName
            dr("RevenuesFromSegment") = Val(CType(Sheet.Cells(i, 2), Microsoft.Office.Interop.Excel.Range).Value)
            dr("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(i, 3), Microsoft.Office.Interop.Excel.Range).Value)
            dr("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(i, 4), Microsoft.Office.Interop.Excel.Range).Value)

            dt.Rows.Add(dr)
        Next

        Dim cb As New SqlCommandBuilder
        ' With da.InsertCommand left unset, the builder linked to da supplies the generated INSERT
        ' when Update runs.
        cb = New SqlCommandBuilder(da)

        da.Update(dt)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Same steps as the current-year secondary import, but keyed on strPreviousYear for YearDetail
    ''' in the delete, the select and each row. The delete and the inserts are again separate and
    ''' not in a transaction.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesSecondarySeg()
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)

        da.Fill(ds, "NotesSegmentReportingDetailsOfSecondarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfSecondarySegment")

        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(CType(Sheet.Cells(i, 1), Microsoft.Office.Interop.Excel.Range).Text, String).ToString)

            If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strLabel.Trim
            End If
            ' An empty element name ends the loop, so sheet rows below it are never read.
            If strElementName = "" Then Exit For

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear
            dr("ReportType") = intNatureOfReport

            dr("NameOfSecondaryReportableSegment") = strElementName
            dr("RevenuesFromSegment") = Val(CType(Sheet.Cells(i, 2), Microsoft.Office.Interop.Excel.Range).Value)
            dr("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(i, 3), Microsoft.Office.Interop.Excel.Range).Value)
            dr("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(i, 4), Microsoft.Office.Interop.Excel.Range).Value)

            dt.Rows.Add(dr)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)

        da.Update(dt)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Replaces the auditor rows for the company, FY and report type. The delete has no YearDetail
    ''' condition, so it removes stored rows for every YearDetail under that key, and the new rows
    ''' are all written with YearDetail = strFY.
    ''' </summary>
    Private Sub ImportDetailsOfAuditors()
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim i As Integer
        Dim strLabel As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsRegardingAuditors] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [DetailsRegardingAuditors] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)

        da.Fill(ds, "DetailsRegardingAuditors")
        dt = ds.Tables("DetailsRegardingAuditors")

        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(CType(Sheet.Cells(i, 1), Microsoft.Office.Interop.Excel.Range).Text, String).ToString)
            ' The audit firm name in column 1 is used as it is, with no label lookup. A blank
            ' value ends the import.
            If strLabel = "" Then Exit For

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport

            dr("NameOfAuditFirm") = strLabel
            ' Columns 2 to 8 come from Text, the value as the sheet displays it, and are not
            ' trimmed, unlike column 1. A date or number is stored in whatever format the sheet
            ' shows.
            dr("NameOfAuditorSigningReport") = CType(CType(Sheet.Cells(i, 2), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("MembershipNumberOfAuditor") = CType(CType(Sheet.Cells(i, 3), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("AddressOfAuditors") = CType(CType(Sheet.Cells(i, 4), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("PermanentAccountNumberOfAuditorOrAuditorsFirm") = CType(CType(Sheet.Cells(i, 5), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("SRNOfForm23B") = CType(CType(Sheet.Cells(i, 6), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("DateOfSigningAuditReportByAuditors") = CType(CType(Sheet.Cells(i, 7), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("DateOfSigningOfBalanceSheetByAuditors") = CType(CType(Sheet.Cells(i, 8), Microsoft.Office.Interop.Excel.Range).Text, String).ToString

            dt.Rows.Add(dr)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)

        ' Each collected row is inserted by the builder's INSERT. The earlier delete already
        ' stands on its own, so an error here leaves the key with fewer rows than before or with
        ' none.
        da.Update(dt)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Replaces the directors signing the board report for the company, FY and report type.
    ''' Deleting without a YearDetail condition clears every YearDetail under that key, and the new
    ''' rows are written with YearDetail = strFY.
    ''' </summary>
    Private Sub ImportDetailsOfDirectorReport()
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim i As Integer
        Dim strLabel As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)

        ' The DataSet table name differs from the SQL table name. That is harmless, because the
        ' command builder takes the target table from the select text, not from the DataSet.
        da.Fill(ds, "DetailsOfDirectorsSigningBoardReport")
        dt = ds.Tables("DetailsOfDirectorsSigningBoardReport")

        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(CType(Sheet.Cells(i, 1), Microsoft.Office.Interop.Excel.Range).Text, String).ToString)
            ' Column 1 holds the director's first name and also drives the stop: the first blank
            ' first name ends the loop.
            If strLabel = "" Then Exit For

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport

            dr("FirstNameOfDirector") = strLabel
            ' Columns 2 to 6 are stored from their displayed Text without trimming, including the
            ' signing date in column 6.
            dr("MiddleNameOfDirector") = CType(CType(Sheet.Cells(i, 2), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("LastNameOfDirector") = CType(CType(Sheet.Cells(i, 3), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("DesignationOfDirector") = CType(CType(Sheet.Cells(i, 4), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("DirectorIdentificationNumberOfDirector") = CType(CType(Sheet.Cells(i, 5), Microsoft.Office.Interop.Excel.Range).Text, String).ToString
            dr("DateOfSigningBoardReport") = CType(CType(Sheet.Cells(i, 6), Microsoft.Office.Interop.Excel.Range).Text, String).ToString

            dt.Rows.Add(dr)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)

        ' Update inserts one row per director collected.
        da.Update(dt)
        blnUploadStatus = True
    End Sub

End Class
