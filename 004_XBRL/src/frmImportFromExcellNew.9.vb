' Loads rows from the active Excel worksheet held in Sheet into SQL Server note tables for one
' company, financial year and report type. Each import method reopens the shared connection if it
' is closed or broken. It then deletes the rows already stored for that period and fills a table
' from a Select to get the column schema. Next it adds one DataRow per worksheet row, starting at
' row 4 and stopping at the first blank label, and inserts the rows through a SqlCommandBuilder.
' The current- and previous-year investment imports write to the same table and differ in the
' YearDetail value they key rows by. Each method sets blnUploadStatus after its insert completes.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

#Region "NOTES IMPORT"

    ''' <summary>
    ''' Current-year import of investments bought and sold; its rows are keyed by YearDetail =
    ''' strFY, which keeps them apart from the rows ImportPYDetailsOfNotesOtherDisclosures writes to
    ''' the same table with YearDetail = strPreviousYear.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesOtherDisclosures()
        Dim dtaCYDetailsOfNotesOtherDisclosures As SqlDataAdapter
        Dim dtsCYDetailsOfNotesOtherDisclosures As DataSet = New DataSet
        Dim dtCYDetailsOfNotesOtherDisclosures As New DataTable
        Dim drCYDetailsOfNotesOtherDisclosures As DataRow

        Dim intRow As Integer
        Dim strField As String
        Dim strLabel As String

        ' cnDraleTix is shared by all the import methods, so it is replaced with a fresh
        ' connection only when unusable; an already open connection is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Clearing the period first means the Select below returns no rows, so the filled table
        ' serves only as the column schema and every row added here is inserted as new. The delete
        ' runs in one transaction with the load, so if the load below fails, the period keeps its rows.
        Dim trnXBRL As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' A Nothing strFY is sent as an empty string through If(strFY, ""), so the filter still
        ' binds a value; the same four keys are used for the delete, the select and the new rows.
        StrSql = "Delete From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdTmpXBRL As New SqlClient.SqlCommand(StrSql, cnDraleTix, trnXBRL)
        cmdTmpXBRL.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdTmpXBRL.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTmpXBRL.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdTmpXBRL.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmdTmpXBRL.ExecuteNonQuery()

        StrSql = "Select * From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        dtaCYDetailsOfNotesOtherDisclosures = New SqlDataAdapter(StrSql, cnDraleTix)
        ' While a local transaction is pending on the connection, SqlClient requires every command
        ' on it to carry that transaction, so without this line the Fill below would throw.
        dtaCYDetailsOfNotesOtherDisclosures.SelectCommand.Transaction = trnXBRL
        dtaCYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dtaCYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dtaCYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dtaCYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        dtaCYDetailsOfNotesOtherDisclosures.Fill(dtsCYDetailsOfNotesOtherDisclosures, "NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")
        dtCYDetailsOfNotesOtherDisclosures = dtsCYDetailsOfNotesOtherDisclosures.Tables("NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")

        ' Rows 1 to 3 are never read, and Sheet.Rows.Count is the worksheet's full row count, so
        ' the loop relies on the Exit For below to stop.
        For intRow = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(Sheet.Cells.Item(intRow, 1), Excel.Range).Text.ToString)
            ' The label is matched against StandardLabel with single quotes doubled for the filter
            ' syntax, so a label such as Investor's share becomes 'Investor''s share'; on a match
            ' its ElementName is used.
            If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strField = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                ' A label with no StandardLabel match is kept as its own trimmed text, so any
                ' non-blank label lets the row be imported.
                strField = strLabel.Trim
            End If

            ' Import stops at the first row whose resolved label is empty, so filled rows after a
            ' blank row in column 1 are not read.
            If strField = "" Then Exit For

            drCYDetailsOfNotesOtherDisclosures = dtCYDetailsOfNotesOtherDisclosures.NewRow
            drCYDetailsOfNotesOtherDisclosures.Item("CompanyID") = intCompanyID
            drCYDetailsOfNotesOtherDisclosures.Item("FY") = strFY
            drCYDetailsOfNotesOtherDisclosures.Item("YearDetail") = strFY
            drCYDetailsOfNotesOtherDisclosures.Item("ReportType") = intNatureOfReport
            ' Here column 1 is stored as its displayed text without trimming; strField serves only
            ' for the stop test in this method.
            drCYDetailsOfNotesOtherDisclosures.Item("NatureOfInvestmentPurchasedOrSoldDuringPeriod") = CType(Sheet.Cells.Item(intRow, 1), Excel.Range).Text.ToString
            drCYDetailsOfNotesOtherDisclosures.Item("TypeOfInvestment") = CType(Sheet.Cells.Item(intRow, 2), Excel.Range).Text.ToString
            ' Columns 3 to 7 go through Val, which reads only the leading number of a text value,
            ' so a cell holding the text 1,200 gives 1 and non-numeric text gives 0.
            drCYDetailsOfNotesOtherDisclosures.Item("NumberUnitsPurchased") = Val(CType(Sheet.Cells.Item(intRow, 3), Excel.Range).Value)
            drCYDetailsOfNotesOtherDisclosures.Item("FaceValueUnitsPurchased") = Val(CType(Sheet.Cells.Item(intRow, 4), Excel.Range).Value)
            drCYDetailsOfNotesOtherDisclosures.Item("PurchasePriceUnits") = Val(CType(Sheet.Cells.Item(intRow, 5), Excel.Range).Value)
            drCYDetailsOfNotesOtherDisclosures.Item("NumberUnitsSold") = Val(CType(Sheet.Cells.Item(intRow, 6), Excel.Range).Value)
            drCYDetailsOfNotesOtherDisclosures.Item("SellingPriceUnits") = Val(CType(Sheet.Cells.Item(intRow, 7), Excel.Range).Value)

            dtCYDetailsOfNotesOtherDisclosures.Rows.Add(drCYDetailsOfNotesOtherDisclosures)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(dtaCYDetailsOfNotesOtherDisclosures)
        ' The insert command is taken from the builder explicitly so its Transaction can be set; a
        ' generated command without it would make Update throw while the transaction is pending.
        dtaCYDetailsOfNotesOtherDisclosures.InsertCommand = cb.GetInsertCommand()
        dtaCYDetailsOfNotesOtherDisclosures.InsertCommand.Transaction = trnXBRL
        ' Update inserts each row in Added state, which is every row here because the Select ran
        ' after the delete and returned none.
        dtaCYDetailsOfNotesOtherDisclosures.Update(dtCYDetailsOfNotesOtherDisclosures)
        trnXBRL.Commit()
        Catch
            ' Rolling back restores the rows the delete removed, and Throw passes the original
            ' exception on, so blnUploadStatus is left unchanged.
            trnXBRL.Rollback()
            Throw
        End Try

        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Previous-year counterpart of the investment import: FY stays strFY while YearDetail is
    ''' strPreviousYear, so prior-year figures reported in the current filing are stored beside the
    ''' current-year rows.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesOtherDisclosures()
        Dim dtaPYDetailsOfNotesOtherDisclosures As SqlDataAdapter
        Dim dtsPYDetailsOfNotesOtherDisclosures As DataSet = New DataSet
        Dim dtPYDetailsOfNotesOtherDisclosures As New DataTable
        Dim drPYDetailsOfNotesOtherDisclosures As DataRow

        Dim intRow As Integer
        Dim strField As String
        Dim strLabel As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdTmpXBRL As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdTmpXBRL.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdTmpXBRL.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTmpXBRL.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Only rows with YearDetail = strPreviousYear under the current FY are cleared, so the
        ' current-year rows of the same table stay in place.
        cmdTmpXBRL.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmdTmpXBRL.ExecuteNonQuery()

        StrSql = "Select * From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        dtaPYDetailsOfNotesOtherDisclosures = New SqlDataAdapter(StrSql, cnDraleTix)
        dtaPYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dtaPYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dtaPYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dtaPYDetailsOfNotesOtherDisclosures.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        dtaPYDetailsOfNotesOtherDisclosures.Fill(dtsPYDetailsOfNotesOtherDisclosures, "NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")
        dtPYDetailsOfNotesOtherDisclosures = dtsPYDetailsOfNotesOtherDisclosures.Tables("NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")

        ' Same row walk as the current-year import: from row 4 until the first row whose resolved
        ' label is empty.
        For intRow = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(Sheet.Cells.Item(intRow, 1), Excel.Range).Text.ToString)

            If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strField = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strField = strLabel.Trim
            End If

            If strField = "" Then Exit For

            drPYDetailsOfNotesOtherDisclosures = dtPYDetailsOfNotesOtherDisclosures.NewRow
            drPYDetailsOfNotesOtherDisclosures.Item("CompanyID") = intCompanyID
            drPYDetailsOfNotesOtherDisclosures.Item("FY") = strFY
            ' Matches the delete key above, so re-running the import replaces the same set of
            ' rows.
            drPYDetailsOfNotesOtherDisclosures.Item("YearDetail") = strPreviousYear
            drPYDetailsOfNotesOtherDisclosures.Item("ReportType") = intNatureOfReport
            drPYDetailsOfNotesOtherDisclosures.Item("NatureOfInvestmentPurchasedOrSoldDuringPeriod") = CType(Sheet.Cells.Item(intRow, 1), Excel.Range).Text.ToString
            drPYDetailsOfNotesOtherDisclosures.Item("TypeOfInvestment") = CType(Sheet.Cells.Item(intRow, 2), Excel.Range).Text.ToString
            drPYDetailsOfNotesOtherDisclosures.Item("NumberUnitsPurchased") = Val(CType(Sheet.Cells.Item(intRow, 3), Excel.Range).Value)
            drPYDetailsOfNotesOtherDisclosures.Item("FaceValueUnitsPurchased") = Val(CType(Sheet.Cells.Item(intRow, 4), Excel.Range).Value)
            drPYDetailsOfNotesOtherDisclosures.Item("PurchasePriceUnits") = Val(CType(Sheet.Cells.Item(intRow, 5), Excel.Range).Value)
            drPYDetailsOfNotesOtherDisclosures.Item("NumberUnitsSold") = Val(CType(Sheet.Cells.Item(intRow, 6), Excel.Range).Value)
            drPYDetailsOfNotesOtherDisclosures.Item("SellingPriceUnits") = Val(CType(Sheet.Cells.Item(intRow, 7), Excel.Range).Value)

            dtPYDetailsOfNotesOtherDisclosures.Rows.Add(drPYDetailsOfNotesOtherDisclosures)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(dtaPYDetailsOfNotesOtherDisclosures)
        ' The builder attached to the adapter supplies the insert command when Update finds Added
        ' rows; all rows are new because the Select ran after the delete.
        dtaPYDetailsOfNotesOtherDisclosures.Update(dtPYDetailsOfNotesOtherDisclosures)

        ' Reached only when no exception was raised above.
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Current-year import of primary segment figures, one row per segment, keyed by YearDetail =
    ''' strFY in the same way as the investment import.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesPrimarySeg()
        Dim dtaCYDetailsOfNotesPrimarySeg As SqlDataAdapter
        Dim dtsCYDetailsOfNotesPrimarySeg As DataSet = New DataSet
        Dim dtCYDetailsOfNotesPrimarySeg As New DataTable
        Dim drCYDetailsOfNotesPrimarySeg As DataRow

        Dim intRow As Integer
        Dim strField As String
        Dim strLabel As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Clears this company, FY and report type's current-year segment rows before the new set
        ' is loaded.
        StrSql = "Delete From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdTmpXBRL As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdTmpXBRL.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdTmpXBRL.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTmpXBRL.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdTmpXBRL.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmdTmpXBRL.ExecuteNonQuery()

        StrSql = "Select * From [NotesSegmentReportingDetailsOfPrimarySegment] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        dtaCYDetailsOfNotesPrimarySeg = New SqlDataAdapter(StrSql, cnDraleTix)
        dtaCYDetailsOfNotesPrimarySeg.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dtaCYDetailsOfNotesPrimarySeg.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dtaCYDetailsOfNotesPrimarySeg.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dtaCYDetailsOfNotesPrimarySeg.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        dtaCYDetailsOfNotesPrimarySeg.Fill(dtsCYDetailsOfNotesPrimarySeg, "NotesSegmentReportingDetailsOfPrimarySegment")
        dtCYDetailsOfNotesPrimarySeg = dtsCYDetailsOfNotesPrimarySeg.Tables("NotesSegmentReportingDetailsOfPrimarySegment")

        ' Rows from 4 on are read until the first row whose resolved label is empty.
        For intRow = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(Sheet.Cells.Item(intRow, 1), Excel.Range).Text.ToString)

            If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strField = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strField = strLabel.Trim
            End If

            If strField = "" Then Exit For

            drCYDetailsOfNotesPrimarySeg = dtCYDetailsOfNotesPrimarySeg.NewRow
            drCYDetailsOfNotesPrimarySeg.Item("CompanyID") = intCompanyID
            drCYDetailsOfNotesPrimarySeg.Item("FY") = strFY
            drCYDetailsOfNotesPrimarySeg.Item("YearDetail") = strFY
            drCYDetailsOfNotesPrimarySeg.Item("ReportType") = intNatureOfReport
            ' Unlike the investment imports, the segment name stored is strField, so a label that
            ' matches a StandardLabel is saved as its ElementName and any other label as its
            ' trimmed text.
            drCYDetailsOfNotesPrimarySeg.Item("NameOfPrimaryReportableSegment") = strField
            ' Columns 2 to 16 map in order to the fifteen numeric segment fields, each read
            ' through Val, so text cells keep only their leading number and blank or non-numeric
            ' text gives 0.
            drCYDetailsOfNotesPrimarySeg.Item("RevenuesFromExternalCustomers") = Val(CType(Sheet.Cells.Item(intRow, 2), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("RevenuesFromTransactionsWithOtherOperatingSegmentsOfSameEntity") = Val(CType(Sheet.Cells.Item(intRow, 3), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("RevenuesFromSegment") = Val(CType(Sheet.Cells.Item(intRow, 4), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("InterestIncomeFromSegment") = Val(CType(Sheet.Cells.Item(intRow, 5), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("InterestExpenseAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 6), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("DepreciationAndAmortisationExpenseAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 7), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("OtherMaterialItemsOfIncomeExpenseAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 8), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("OtherMaterialNoncashItemsAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 9), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("ProfitLossBeforeExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 10), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("ExtraordinaryItemsAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 11), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("ProvisionForTaxationAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 12), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("ProfitLossAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 13), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("AssetsAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 14), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 15), Excel.Range).Value)
            drCYDetailsOfNotesPrimarySeg.Item("LiabilitiesAttributableToSegment") = Val(CType(Sheet.Cells.Item(intRow, 16), Excel.Range).Value)

            dtCYDetailsOfNotesPrimarySeg.Rows.Add(drCYDetailsOfNotesPrimarySeg)
        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(dtaCYDetailsOfNotesPrimarySeg)
        ' The command builder generates the insert used here; the Select ran after the delete, so
        ' every added row is inserted as new.
        dtaCYDetailsOfNotesPrimarySeg.Update(dtCYDetailsOfNotesPrimarySeg)

        ' Set only once the Update has returned without an exception.
        blnUploadStatus = True
    End Sub
#End Region

End Class
