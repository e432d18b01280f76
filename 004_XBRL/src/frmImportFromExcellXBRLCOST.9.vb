' Imports worksheet rows from Sheet into SQL Server segment-reporting note tables, replacing
' whatever is already stored for the current company (intCompanyID), report type
' (intNatureOfReport) and year. Each method makes sure the shared connection cnDraleTix is open,
' starts one transaction, deletes the matching rows, then loads an empty table through a data
' adapter using the same filter. It then adds one DataRow per sheet row, starting at row 4 and
' stopping at the first blank label, and inserts them with a command-builder insert before
' committing. Column 1 labels are swapped for an ElementName when dtLabelDefination has a matching
' StandardLabel. blnUploadStatus becomes True only after a commit, and any error is logged and the
' transaction rolled back.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports current-year primary-segment figures. FY and YearDetail both take strFY, so a row
    ''' stores the same year twice.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesPrimarySeg()
        ' Any runtime error from here on, whether in the delete, the fill or the update, jumps to
        ' L1.
        On Error GoTo L1


        Dim adp As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim drnew As DataRow
        Dim tran As SqlTransaction = Nothing

        ' The connection is recreated from strRegConnectionString when it is closed or broken. The
        ' new object replaces the shared field, so later code uses this connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' With a local transaction pending, SqlClient rejects commands on this connection unless
        ' their Transaction is set. That is why the delete, select and insert commands each get
        ' tran.
        tran = cnDraleTix.BeginTransaction()

        ' Removing the stored rows first makes the Select below return an empty table, so every
        ' spreadsheet row becomes an insert. The delete and the inserts share one transaction,
        ' so a failure later in this method rolls the delete back.
        StrSql = "Delete From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        ' If(strFY, "") turns Nothing into an empty string, so the parameter always carries a
        ' value. A Nothing year then matches only rows with an empty FY.
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        ' The select uses the same filter as the delete, so after the delete it returns no rows.
        ' Its column schema is still needed, both for NewRow and for the command builder to derive
        ' the INSERT.
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        ' Without this assignment, Fill would run outside the pending transaction and SqlClient
        ' would throw.
        adp.SelectCommand.Transaction = tran
        adp.Fill(ds, "NotesSegmentReportingDetailsOfPrimarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfPrimarySegment")

        Dim RowNumber As Integer
        '--- Get Label Names


        For RowNumber = 4 To Sheet.Rows.Count
            ' Text gives the cell's displayed string, not its raw value, so labels compare exactly
            ' as they appear on the sheet.
            Dim strParaName As String = Trim(CType(Sheet.Cells(RowNumber, 1).Text, System.String).ToString)
            Dim LabelName As String
            ' Single quotes are doubled because the label is placed inside a DataTable.Select
            ' filter string. For example, Men's Wear becomes 'Men''s Wear'. When more than one
            ' definition matches, the first one's ElementName is used.
            If dtLabelDefination.Select("StandardLabel ='" & strParaName.Trim.Replace("'", "''") & "'").Length > 0 Then
                LabelName = CType(dtLabelDefination.Select("StandardLabel ='" & strParaName.Trim.Replace("'", "''") & "'")(0)("ElementName"), String)
            Else
                LabelName = strParaName.Trim
            End If

            ' Rows are read from 4 down to the first empty label, not to the end of the sheet. If
            ' rows 4 to 6 hold segments and row 7's column 1 is blank, three rows are inserted. An
            ' empty ElementName also ends the loop.
            If LabelName = "" Then Exit For
            drnew = dt.NewRow
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            drnew("YearDetail") = strFY
            drnew("ReportType") = intNatureOfReport
            drnew("NameOfPrimaryReportableSegment") = LabelName
            ' Columns 2 to 16 map in order onto the fifteen figures. Val reads only the leading
            ' number, so "1,200" becomes 1, "12abc" becomes 12, and text or a blank cell becomes
            ' 0.
            drnew("RevenuesFromExternalCustomers") = Val(Sheet.Cells(RowNumber, 2).Value())
            drnew("RevenuesFromTransactionsWithOtherOperatingSegmentsOfSameEntity") = Val(Sheet.Cells(RowNumber, 3).Value())
            drnew("RevenuesFromSegment") = Val(Sheet.Cells(RowNumber, 4).Value())
            drnew("InterestIncomeFromSegment") = Val(Sheet.Cells(RowNumber, 5).Value())
            drnew("InterestExpenseAttributableToSegment") = Val(Sheet.Cells(RowNumber, 6).Value())
            drnew("DepreciationAndAmortisationExpenseAttributableToSegment") = Val(Sheet.Cells(RowNumber, 7).Value())
            drnew("OtherMaterialItemsOfIncomeExpenseAttributableToSegment") = Val(Sheet.Cells(RowNumber, 8).Value())
            drnew("OtherMaterialNoncashItemsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 9).Value())
            drnew("ProfitLossBeforeExtraordinaryItemsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 10).Value())
            drnew("ExtraordinaryItemsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 11).Value())
            drnew("ProvisionForTaxationAttributableToSegment") = Val(Sheet.Cells(RowNumber, 12).Value())
            drnew("ProfitLossAttributableToSegment") = Val(Sheet.Cells(RowNumber, 13).Value())
            drnew("AssetsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 14).Value())
            drnew("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 15).Value())
            drnew("LiabilitiesAttributableToSegment") = Val(Sheet.Cells(RowNumber, 16).Value())

            dt.Rows.Add(drnew)
        Next

        ' Every row in dt has the Added state, so an INSERT is the only command Update needs. The
        ' builder derives it from the adapter's select.
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(adp)
        adp.InsertCommand = cb.GetInsertCommand()
        adp.InsertCommand.Transaction = tran
        ' Update sends one INSERT per added row inside tran. If one fails, control goes to L1 and
        ' the earlier delete and inserts are undone together.
        adp.Update(dt)
        tran.Commit()
        ' This line is reached only after a successful commit. On the error path the flag keeps
        ' whatever value it had before.
        blnUploadStatus = True


Exit_Sub:
        Exit Sub
L1:
        ' Err.Description is logged under this fixed tag string, which all three methods' handlers
        ' use for logging.
        Call LogError(Err.Description, "PanelSegment_BtnPrimarySave_Click")
        RollbackTransaction(tran)
        ' Resume clears the pending error and leaves through Exit_Sub, so the caller never sees an
        ' exception.
        Resume Exit_Sub


    End Sub

    ''' <summary>
    ''' Imports previous-year primary-segment figures. The rows are filed under the current FY with
    ''' YearDetail set to strPreviousYear, so they sit beside the current-year rows instead of
    ''' overwriting them.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesPrimarySeg()
        On Error GoTo L1


        Dim adp As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim drnew As DataRow
        Dim tran As SqlTransaction = Nothing

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        tran = cnDraleTix.BeginTransaction()

        StrSql = "Delete From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The delete targets only previous-year detail rows for this FY. Current-year rows written
        ' by ImportCYDetailsOfNotesPrimarySeg are left untouched.
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The select filter must match the delete's values exactly, or Fill could return leftover
        ' rows. Those rows would stay Unchanged, and the builder-generated INSERT alone would not
        ' handle them.
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        adp.SelectCommand.Transaction = tran
        adp.Fill(ds, "NotesSegmentReportingDetailsOfPrimarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfPrimarySegment")

        Dim RowNumber As Integer
        '--- Get Label Names


        For RowNumber = 4 To Sheet.Rows.Count
            Dim strParaName As String = Trim(CType(Sheet.Cells(RowNumber, 1).Text, System.String).ToString)
            Dim LabelName As String
            If dtLabelDefination.Select("StandardLabel ='" & strParaName.Trim.Replace("'", "''") & "'").Length > 0 Then
                LabelName = CType(dtLabelDefination.Select("StandardLabel ='" & strParaName.Trim.Replace("'", "''") & "'")(0)("ElementName"), String)
            Else
                LabelName = strParaName.Trim
            End If

            If LabelName = "" Then Exit For
            drnew = dt.NewRow
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            ' The parameters and this column both use strPreviousYear, so a later run of this
            ' method will find and replace these rows.
            drnew("YearDetail") = strPreviousYear
            drnew("ReportType") = intNatureOfReport
            drnew("NameOfPrimaryReportableSegment") = LabelName
            drnew("RevenuesFromExternalCustomers") = Val(Sheet.Cells(RowNumber, 2).Value())
            drnew("RevenuesFromTransactionsWithOtherOperatingSegmentsOfSameEntity") = Val(Sheet.Cells(RowNumber, 3).Value())
            drnew("RevenuesFromSegment") = Val(Sheet.Cells(RowNumber, 4).Value())
            drnew("InterestIncomeFromSegment") = Val(Sheet.Cells(RowNumber, 5).Value())
            drnew("InterestExpenseAttributableToSegment") = Val(Sheet.Cells(RowNumber, 6).Value())
            drnew("DepreciationAndAmortisationExpenseAttributableToSegment") = Val(Sheet.Cells(RowNumber, 7).Value())
            drnew("OtherMaterialItemsOfIncomeExpenseAttributableToSegment") = Val(Sheet.Cells(RowNumber, 8).Value())
            drnew("OtherMaterialNoncashItemsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 9).Value())
            drnew("ProfitLossBeforeExtraordinaryItemsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 10).Value())
            drnew("ExtraordinaryItemsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 11).Value())
            drnew("ProvisionForTaxationAttributableToSegment") = Val(Sheet.Cells(RowNumber, 12).Value())
            drnew("ProfitLossAttributableToSegment") = Val(Sheet.Cells(RowNumber, 13).Value())
            drnew("AssetsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 14).Value())
            drnew("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 15).Value())
            drnew("LiabilitiesAttributableToSegment") = Val(Sheet.Cells(RowNumber, 16).Value())

            dt.Rows.Add(drnew)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(adp)
        adp.InsertCommand = cb.GetInsertCommand()
        adp.InsertCommand.Transaction = tran
        adp.Update(dt)
        tran.Commit()
        blnUploadStatus = True


Exit_Sub:
        Exit Sub
L1:
        Call LogError(Err.Description, "PanelSegment_BtnPrimarySave_Click")
        RollbackTransaction(tran)
        Resume Exit_Sub


    End Sub

    ''' <summary>
    ''' Imports current-year secondary-segment figures into their own table. It follows the same
    ''' sequence as the primary imports, but reads only three numeric columns.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesSecondarySeg()
        On Error GoTo L1


        Dim adp As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim drnew As DataRow
        Dim tran As SqlTransaction = Nothing

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        tran = cnDraleTix.BeginTransaction()

        ' The delete is keyed like the current-year primary import, with FY and YearDetail both
        ' set to strFY, but it applies to the secondary-segment table.
        StrSql = "Delete From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail =@YearDetail"
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        adp.SelectCommand.Transaction = tran
        adp.Fill(ds, "NotesSegmentReportingDetailsOfSecondarySegment")
        dt = ds.Tables("NotesSegmentReportingDetailsOfSecondarySegment")

        Dim RowNumber As Integer
        '--- Get Label Names

        For RowNumber = 4 To Sheet.Rows.Count
            Dim strParaName As String = Trim(CType(Sheet.Cells(RowNumber, 1).Text, System.String).ToString)
            Dim LabelName As String
            ' The labels go through the same dtLabelDefination lookup as the primary sheets, so a
            ' matched standard label is stored as its ElementName.
            If dtLabelDefination.Select("StandardLabel ='" & strParaName.Trim.Replace("'", "''") & "'").Length > 0 Then
                LabelName = CType(dtLabelDefination.Select("StandardLabel ='" & strParaName.Trim.Replace("'", "''") & "'")(0)("ElementName"), String)
            Else
                LabelName = strParaName.Trim
            End If

            If LabelName = "" Then Exit For
            drnew = dt.NewRow
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            drnew("YearDetail") = strFY
            drnew("ReportType") = intNatureOfReport
            drnew("NameOfSecondaryReportableSegment") = LabelName
            ' Columns 2 to 4 hold revenue, assets and additions to non-current assets. Any further
            ' columns on the sheet are ignored.
            drnew("RevenuesFromSegment") = Val(Sheet.Cells(RowNumber, 2).Value())
            drnew("AssetsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 3).Value())
            drnew("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(Sheet.Cells(RowNumber, 4).Value())
            dt.Rows.Add(drnew)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(adp)
        adp.InsertCommand = cb.GetInsertCommand()
        adp.InsertCommand.Transaction = tran
        ' The inserts and the earlier delete commit or roll back together. A failure leaves the
        ' secondary table as it was before the call.
        adp.Update(dt)
        tran.Commit()
        blnUploadStatus = True


Exit_Sub:
        Exit Sub
L1:
        Call LogError(Err.Description, "PanelSegment2_BtnSecondarySave_Click")
        RollbackTransaction(tran)
        Resume Exit_Sub


    End Sub


End Class
