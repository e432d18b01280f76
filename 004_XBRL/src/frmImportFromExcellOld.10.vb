' Loads segment-reporting figures from the worksheet in Sheet into two SQL Server tables: one for
' primary segments (current and previous year) and one for secondary segments (current year). Each
' routine first deletes the rows for the company, FY, report type and year detail held on
' DRALETIX. It then fills an empty DataTable from a matching select, appends one row per sheet
' line from row 4 down, and lets a SqlCommandBuilder turn those rows into inserts. All three
' routines share DRALETIX.cnDraleTix, overwrite DRALETIX.StrSql, and set blnUploadStatus to True
' only when every step succeeds. On an error they log it and return without touching the flag;
' only the current-year primary import wraps its delete and inserts in a transaction.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports current-year primary-segment rows; YearDetail takes strFY, the same value as FY, so
    ''' both key columns carry the current year.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesPrimarySeg()
        On Error GoTo Err_Handler
        Dim Da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        Dim DtExcelTable As New DataTable
        Dim DtExcelRow As DataRow
        Dim strElementName, strStandardLabel As String
        ' Reopens the shared connection only when it is Closed or Broken; the new SqlConnection
        ' replaces the object on DRALETIX, so every later user of cnDraleTix gets the new one.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' The delete runs before the select, so the select returns no rows and Update inserts only
        ' what the sheet holds. The delete and the inserts share one transaction, which is rolled
        ' back if a later step fails.
        Dim tran As SqlClient.SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        ' These four keys match the select below and the values written into each new row, so the
        ' delete removes exactly the set the import rewrites; If(strFY, "") passes an empty string
        ' when strFY is Nothing.
        DRALETIX.StrSql = "Delete From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New System.Data.SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        CmdDelete.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        CmdDelete.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        CmdDelete.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        CmdDelete.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Da = New System.Data.SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        ' SqlClient will not run a command on a connection with a pending local transaction unless
        ' the command is given that transaction, so Fill would fail without this line.
        Da.SelectCommand.Transaction = tran
        Da.Fill(Ds, "NotesSegmentReportingDetailsOfPrimarySegment")
        DtExcelTable = Ds.Tables("NotesSegmentReportingDetailsOfPrimarySegment")
        ' Rows 1 to 3 are never read; each data row holds the label in column 1 and figures from
        ' column 2 onward.
        For intRow = 4 To Sheet.Rows.Count
            ' Text is the cell's displayed text, so the label is matched exactly as it shows on
            ' the sheet, after trimming.
            strStandardLabel = Trim(CType(Sheet.Cells(intRow, 1), Excel.Range).Text.ToString)

            ' Single quotes are doubled because the label sits inside a quoted filter expression,
            ' so Men's Wear becomes StandardLabel ='Men''s Wear'; the first matching row supplies
            ' ElementName, and an unmatched label is stored as typed.
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = CType(DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'")(0)("ElementName"), String)
            Else
                strElementName = strStandardLabel.Trim
            End If
            ' The first row whose label resolves to an empty string ends the import; rows below it
            ' are not read, even if they hold figures.
            If strElementName = "" Then Exit For
            DtExcelRow = DtExcelTable.NewRow()
            DtExcelRow("CompanyID") = DRALETIX.intCompanyID
            DtExcelRow("FY") = DRALETIX.strFY
            DtExcelRow("YearDetail") = DRALETIX.strFY
            DtExcelRow("ReportType") = DRALETIX.intNatureOfReport
            DtExcelRow("NameOfPrimaryReportableSegment") = strElementName
            ' Val reads each figure from the cell's Value: a numeric cell holding 1250.5 gives
            ' 1250.5, while a text cell is read only up to the first character Val cannot parse,
            ' so "1,250" gives 1.
            DtExcelRow("RevenuesFromExternalCustomers") = Val(CType(Sheet.Cells(intRow, 2), Excel.Range).Value)
            DtExcelRow("RevenuesFromTransactionsWithOtherOperatingSegmentsOfSameEntity") = Val(CType(Sheet.Cells(intRow, 3), Excel.Range).Value)
            DtExcelRow("RevenuesFromSegment") = Val(CType(Sheet.Cells(intRow, 4), Excel.Range).Value)
            DtExcelRow("InterestIncomeFromSegment") = Val(CType(Sheet.Cells(intRow, 5), Excel.Range).Value)
            DtExcelRow("InterestExpenseAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 6), Excel.Range).Value)
            DtExcelRow("DepreciationAndAmortisationExpenseAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 7), Excel.Range).Value)
            DtExcelRow("OtherMaterialItemsOfIncomeExpenseAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 8), Excel.Range).Value)
            DtExcelRow("OtherMaterialNoncashItemsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 9), Excel.Range).Value)
            DtExcelRow("ProfitLossBeforeExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 10), Excel.Range).Value)
            DtExcelRow("ExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 11), Excel.Range).Value)
            DtExcelRow("ProvisionForTaxationAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 12), Excel.Range).Value)
            DtExcelRow("ProfitLossAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 13), Excel.Range).Value)
            DtExcelRow("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 14), Excel.Range).Value)
            DtExcelRow("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 15), Excel.Range).Value)
            DtExcelRow("LiabilitiesAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 16), Excel.Range).Value)
            DtExcelTable.Rows.Add(DtExcelRow)
        Next
        ' Only the builder bound to Da on the next line matters; it derives an INSERT from the
        ' select, and Update sends each Added row through it.
        Dim cb As New System.Data.SqlClient.SqlCommandBuilder
        cb = New System.Data.SqlClient.SqlCommandBuilder(Da)
        Da.Update(DtExcelTable)
        tran.Commit()
        ' Reached only after Update and Commit succeed; any earlier error jumps to Err_Handler, so
        ' the flag keeps whatever value it had before.
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' tran.Connection is Nothing once the transaction has been committed or rolled back, so
        ' this check stops a second rollback from raising inside the handler.
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        Errors.LogError(Err.Description, "PanelSegment_BtnPrimarySave_Click")
        ' Resume clears the error and leaves through Exit Sub, so the caller gets no exception and
        ' must rely on blnUploadStatus.
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Imports previous-year primary-segment rows under the current FY; rows are keyed by FY =
    ''' strFY and YearDetail = strPreviousYear, so both years' figures sit under one FY.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesPrimarySeg()
        On Error GoTo Err_Handler
        Dim Da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        Dim DtExcelTable As New DataTable
        Dim DtExcelRow As DataRow
        Dim strElementName, strStandardLabel As String
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' With no transaction, this delete takes effect at once. If a later step fails, the
        ' previous-year rows for this key stay deleted, and only rows that Update had already sent
        ' remain.
        DRALETIX.StrSql = "Delete From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New System.Data.SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        CmdDelete.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        CmdDelete.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        CmdDelete.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        CmdDelete.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Da = New System.Data.SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        Da.Fill(Ds, "NotesSegmentReportingDetailsOfPrimarySegment")
        DtExcelTable = Ds.Tables("NotesSegmentReportingDetailsOfPrimarySegment")
        For intRow = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(CType(Sheet.Cells(intRow, 1), Excel.Range).Text.ToString)

            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = CType(DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'")(0)("ElementName"), String)
            Else
                strElementName = strStandardLabel.Trim
            End If
            If strElementName = "" Then Exit For
            DtExcelRow = DtExcelTable.NewRow()
            DtExcelRow("CompanyID") = DRALETIX.intCompanyID
            DtExcelRow("FY") = DRALETIX.strFY
            ' YearDetail comes from strPreviousYear, matching the delete and select keys; the rest
            ' of the row layout and the column mapping are the same as in the current-year import.
            DtExcelRow("YearDetail") = DRALETIX.strPreviousYear
            DtExcelRow("ReportType") = DRALETIX.intNatureOfReport
            DtExcelRow("NameOfPrimaryReportableSegment") = strElementName
            DtExcelRow("RevenuesFromExternalCustomers") = Val(CType(Sheet.Cells(intRow, 2), Excel.Range).Value)
            DtExcelRow("RevenuesFromTransactionsWithOtherOperatingSegmentsOfSameEntity") = Val(CType(Sheet.Cells(intRow, 3), Excel.Range).Value)
            DtExcelRow("RevenuesFromSegment") = Val(CType(Sheet.Cells(intRow, 4), Excel.Range).Value)
            DtExcelRow("InterestIncomeFromSegment") = Val(CType(Sheet.Cells(intRow, 5), Excel.Range).Value)
            DtExcelRow("InterestExpenseAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 6), Excel.Range).Value)
            DtExcelRow("DepreciationAndAmortisationExpenseAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 7), Excel.Range).Value)
            DtExcelRow("OtherMaterialItemsOfIncomeExpenseAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 8), Excel.Range).Value)
            DtExcelRow("OtherMaterialNoncashItemsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 9), Excel.Range).Value)
            DtExcelRow("ProfitLossBeforeExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 10), Excel.Range).Value)
            DtExcelRow("ExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 11), Excel.Range).Value)
            DtExcelRow("ProvisionForTaxationAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 12), Excel.Range).Value)
            DtExcelRow("ProfitLossAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 13), Excel.Range).Value)
            DtExcelRow("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 14), Excel.Range).Value)
            DtExcelRow("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 15), Excel.Range).Value)
            DtExcelRow("LiabilitiesAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 16), Excel.Range).Value)
            DtExcelTable.Rows.Add(DtExcelRow)
        Next
        Dim cb As New System.Data.SqlClient.SqlCommandBuilder
        cb = New System.Data.SqlClient.SqlCommandBuilder(Da)
        Da.Update(DtExcelTable)
        ' blnUploadStatus is shared with the other imports and is never set to False here, so a
        ' True left by an earlier import survives a failure in this one.
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "PanelSegment_BtnPrimarySave_Click")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Imports current-year secondary-segment rows into their own table, keyed like the primary
    ''' imports with YearDetail equal to strFY.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesSecondarySeg()


        On Error GoTo Err_Handler

        Dim Da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        Dim DtExcelTable As New DataTable
        Dim DtExcelRow As DataRow
        Dim strElementName, strStandardLabel As String
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' As in the previous-year import, this delete runs outside any transaction and is not
        ' undone if the inserts fail.
        DRALETIX.StrSql = "Delete From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim CmdDelete As New System.Data.SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        CmdDelete.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        CmdDelete.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        CmdDelete.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        CmdDelete.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        CmdDelete.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Da = New System.Data.SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        Da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        Da.Fill(Ds, "NotesSegmentReportingDetailsOfSecondarySegment")
        DtExcelTable = Ds.Tables("NotesSegmentReportingDetailsOfSecondarySegment")
        For intRow = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(CType(Sheet.Cells(intRow, 1), Excel.Range).Text.ToString)

            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = CType(DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'")(0)("ElementName"), String)
            Else
                strElementName = strStandardLabel.Trim
            End If
            If strElementName = "" Then Exit For
            DtExcelRow = DtExcelTable.NewRow()
            DtExcelRow("CompanyID") = DRALETIX.intCompanyID
            DtExcelRow("FY") = DRALETIX.strFY
            DtExcelRow("YearDetail") = DRALETIX.strFY
            DtExcelRow("ReportType") = DRALETIX.intNatureOfReport
            ' The secondary segment name goes in its own column; the label-to-element lookup above
            ' works the same way as for primary segments.
            DtExcelRow("NameOfSecondaryReportableSegment") = strElementName

            ' Only three figures are read, from columns 2 to 4, each through Val as in the primary
            ' import; other columns of this table are not set here.
            DtExcelRow("RevenuesFromSegment") = Val(CType(Sheet.Cells(intRow, 2), Excel.Range).Value)
            DtExcelRow("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 3), Excel.Range).Value)
            DtExcelRow("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(intRow, 4), Excel.Range).Value)


            DtExcelTable.Rows.Add(DtExcelRow)
        Next

        Dim cb As New System.Data.SqlClient.SqlCommandBuilder
        cb = New System.Data.SqlClient.SqlCommandBuilder(Da)
        ' Because the delete ran first, the select returned nothing, and Update sends only inserts
        ' built by the command builder.
        Da.Update(DtExcelTable)

        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' The error is logged under PanelSegment2_BtnSecondarySave_Click, unlike the two primary
        ' imports, which share one label; Resume then returns without setting blnUploadStatus.
        Errors.LogError(Err.Description, "PanelSegment2_BtnSecondarySave_Click")
        Resume Exit_Handler
    End Sub
End Class
