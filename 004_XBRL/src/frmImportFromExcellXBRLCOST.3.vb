' Copies debenture-class and share-capital detail rows from the worksheet in Sheet into SQL Server
' tables, with one method for each table and year. Each method reopens the shared connection
' cnDraleTix if needed and starts a transaction. Inside it, the method deletes the rows stored for
' the current company, FY, report type and year detail, fills an empty table with the same key to
' get its columns, builds one DataRow per sheet row from row 4 down, and inserts them through a
' command-builder INSERT before committing. Column 1 labels are mapped to element names through
' dtLabelDefination, and the first empty one ends the read. Sheet, dtLabelDefination,
' intCompanyID, strFY, intNatureOfReport and, for the previous-year import, strPreviousYear must
' be set before any of these methods runs.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replaces the current-year debenture rows, those whose YearDetail equals strFY, for the
    ''' active company and report type with the rows read from Sheet. It sets blnUploadStatus only
    ''' when the commit succeeds.
    ''' </summary>
    Private Sub ImportCYDetailsOfEveryClassOfDebunture()
        ' Any runtime error below jumps to L1. If the failure happens before BeginTransaction,
        ' tran is still Nothing when it reaches RollbackTransaction.
        On Error GoTo L1
        Dim tran As SqlClient.SqlTransaction

        Dim dscmd As SqlClient.SqlDataAdapter
        Dim dsDetailsOfEveryClassOfDebenture As New DataSet
        Dim dtDetailsOfEveryClassOfDebenture As New DataTable
        Dim datarws1 As DataRow


        ' The connection is shared across the form. When the check matches, a fresh connection is
        ' built from strRegConnectionString and opened, so later commands always run on an open
        ' connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = 3 Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The delete runs before the select so that Fill returns no rows, only the table schema.
        ' The adapter then has only new rows to insert. The delete and the inserts share one
        ' transaction, so a later failure rolls the delete back.
        tran = cnDraleTix.BeginTransaction()
        ' The key is four columns, and here YearDetail gets the same value as FY, which marks
        ' these as current-year rows.
        StrSql = "Delete From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        Dim cmd As SqlClient.SqlCommand
        Dim rws As Integer
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        ' The connection already has a pending local transaction, so ADO.NET rejects
        ' ExecuteNonQuery on a command whose Transaction is not set.
        cmd.Transaction = tran
        rws = cmd.ExecuteNonQuery

        StrSql = "Select * From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        dscmd = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dscmd.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dscmd.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        dscmd.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dscmd.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        ' The select must join the same transaction, or Fill fails for the same reason as the
        ' delete would.
        dscmd.SelectCommand.Transaction = tran

        ' Fill creates the named table with the select's columns, so the NewRow calls below get
        ' the full schema even though no rows come back.
        dscmd.Fill(dsDetailsOfEveryClassOfDebenture, "DetailsOfEveryClassOfDebenture")
        dtDetailsOfEveryClassOfDebenture = dsDetailsOfEveryClassOfDebenture.Tables("DetailsOfEveryClassOfDebenture")

        Dim i As Integer
        Dim strElementName As String
        Dim StrParticular As String

        With Sheet
            ' Rows 1 to 3 are skipped. The upper bound is the whole sheet's row count, so in
            ' practice the loop ends at the Exit For on an empty label.
            For i = 4 To Sheet.Rows.Count
                StrParticular = Trim(CType(.Cells(i, 1), Excel.Range).Text.ToString)
                ' Single quotes are doubled because the label is placed inside a quoted DataTable
                ' filter: a label such as Series A's becomes Series A''s, so the expression still
                ' parses.
                If dtLabelDefination.Select("StandardLabel ='" & StrParticular.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & StrParticular.Trim.Replace("'", "''") & "'")(0)("ElementName")
                Else
                    ' A label with no StandardLabel match is stored as it is, trimmed, instead of
                    ' being rejected.
                    strElementName = StrParticular.Trim
                End If

                ' The first row whose column 1 yields an empty element name ends the import, so
                ' rows below a gap in the sheet are never read.
                If strElementName = "" Then Exit For
                datarws1 = dtDetailsOfEveryClassOfDebenture.NewRow

                datarws1("CompanyID") = intCompanyID
                datarws1("FY") = strFY
                datarws1("YearDetail") = strFY
                datarws1("ReportType") = intNatureOfReport
                datarws1("ClassOfDebenture") = strElementName
                ' Text returns the cell as Excel displays it, so text columns keep the sheet's
                ' number and date formatting.
                datarws1("NominalValuePerDebenture") = CType(.Cells(i, 2), Excel.Range).Text.ToString
                ' Val reads the leading numeric part of the value's text and ignores the rest. For
                ' example, text "12 units" gives 12, and text with no leading digits gives 0.
                datarws1("NumberOfDebentures") = Val(CType(.Cells(i, 3), Excel.Range).Value)
                datarws1("ValueOfDebenture") = Val(CType(.Cells(i, 4), Excel.Range).Value)
                datarws1("RateOfDebenture") = Val(CType(.Cells(i, 5), Excel.Range).Value)
                datarws1("NatureOfAnySecurity") = CType(.Cells(i, 6), Excel.Range).Text.ToString
                datarws1("TermsOfRedemptionOrConversion") = CType(.Cells(i, 7), Excel.Range).Text.ToString
                ' The redemption date is stored as its displayed text, not converted to a date.
                datarws1("EarliestDateOfRedemption") = CType(.Cells(i, 8), Excel.Range).Text.ToString
                datarws1("NominalAmountOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(.Cells(i, 9), Excel.Range).Value)
                datarws1("BookValueOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(.Cells(i, 10), Excel.Range).Value)
                ' Rows added here are in the Added state, which is what makes Update issue an
                ' INSERT for each one.
                dtDetailsOfEveryClassOfDebenture.Rows.Add(datarws1)
            Next
        End With
        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(dscmd)
        ' The builder derives the INSERT from the adapter's select, and that command also needs
        ' the open transaction attached before Update runs.
        cmdBuilder.GetInsertCommand().Transaction = tran

        Dim Count As Integer
        ' Update sends one INSERT per added row. Count receives the number of rows written.
        Count = dscmd.Update(dtDetailsOfEveryClassOfDebenture)
        ' Committing here makes the delete and the inserts take effect together. Until this point,
        ' a failure leaves the stored rows as they were.
        tran.Commit()

        ' This line is reached only on the success path. On failure, blnUploadStatus keeps
        ' whatever value it had before.
        blnUploadStatus = True

L0:
        Exit Sub
L1:
        ' The error description is logged under a fixed label, and the transaction is passed to
        ' RollbackTransaction so that neither the delete nor any insert is kept.
        LogError(Err.Description, "frmImportFromExcel _ btnSaveShareDetails")
        RollbackTransaction(tran)

        ' Resume L0 clears the error and leaves the method normally, so callers see no exception
        ' and must check blnUploadStatus instead.
        Resume L0

    End Sub
    ''' <summary>
    ''' Works the same way as the current-year debenture import, except that rows are keyed by
    ''' YearDetail = strPreviousYear while FY stays strFY. Both years therefore live under the same
    ''' FY, and neither import deletes the other's rows.
    ''' </summary>
    Private Sub ImportPYDetailsOfEveryClassOfDebunture()
        On Error GoTo L1

        Dim dscmd As SqlClient.SqlDataAdapter
        Dim dsDetailsOfEveryClassOfDebenture As New DataSet
        Dim dtDetailsOfEveryClassOfDebenture As New DataTable
        Dim datarws1 As DataRow


        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = 3 Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        StrSql = "Delete From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        Dim cmd As SqlClient.SqlCommand
        Dim rws As Integer
        ' The three-argument constructor binds the transaction when the command is created,
        ' instead of setting Transaction afterwards.
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Only YearDetail changes from the current-year delete, so only the previous-year rows for
        ' this FY are removed.
        cmd.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        rws = cmd.ExecuteNonQuery

        StrSql = "Select * From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        dscmd = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dscmd.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dscmd.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        dscmd.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dscmd.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        dscmd.SelectCommand.Transaction = tran

        dscmd.Fill(dsDetailsOfEveryClassOfDebenture, "DetailsOfEveryClassOfDebenture")
        dtDetailsOfEveryClassOfDebenture = dsDetailsOfEveryClassOfDebenture.Tables("DetailsOfEveryClassOfDebenture")

        Dim i As Integer
        Dim strElementName As String
        Dim StrParticular As String

        With Sheet
            For i = 4 To Sheet.Rows.Count
                StrParticular = Trim(CType(.Cells(i, 1), Excel.Range).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & StrParticular.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & StrParticular.Trim.Replace("'", "''") & "'")(0)("ElementName")
                Else
                    strElementName = StrParticular.Trim
                End If

                If strElementName = "" Then Exit For
                datarws1 = dtDetailsOfEveryClassOfDebenture.NewRow

                datarws1("CompanyID") = intCompanyID
                datarws1("FY") = strFY
                ' The new row's key matches the delete's key, so running the import again replaces
                ' these rows rather than duplicating them.
                datarws1("YearDetail") = strPreviousYear
                datarws1("ReportType") = intNatureOfReport
                datarws1("ClassOfDebenture") = strElementName
                datarws1("NominalValuePerDebenture") = CType(.Cells(i, 2), Excel.Range).Text.ToString
                datarws1("NumberOfDebentures") = Val(CType(.Cells(i, 3), Excel.Range).Value)
                datarws1("ValueOfDebenture") = Val(CType(.Cells(i, 4), Excel.Range).Value)
                datarws1("RateOfDebenture") = Val(CType(.Cells(i, 5), Excel.Range).Value)
                datarws1("NatureOfAnySecurity") = CType(.Cells(i, 6), Excel.Range).Text.ToString
                datarws1("TermsOfRedemptionOrConversion") = CType(.Cells(i, 7), Excel.Range).Text.ToString
                datarws1("EarliestDateOfRedemption") = CType(.Cells(i, 8), Excel.Range).Text.ToString
                datarws1("NominalAmountOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(.Cells(i, 9), Excel.Range).Value)
                datarws1("BookValueOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(.Cells(i, 10), Excel.Range).Value)
                dtDetailsOfEveryClassOfDebenture.Rows.Add(datarws1)
            Next
        End With
        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(dscmd)
        cmdBuilder.GetInsertCommand().Transaction = tran

        Dim Count As Integer
        Count = dscmd.Update(dtDetailsOfEveryClassOfDebenture)
        tran.Commit()

        blnUploadStatus = True

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmImportFromExcel _ btnSaveShareDetails")
        RollbackTransaction(tran)

        Resume L0

    End Sub


    ''' <summary>
    ''' Replaces the current-year share-capital rows, keyed on YearDetail = strFY, with one row per
    ''' sheet row. It uses the same delete, empty fill, insert and commit sequence as the debenture
    ''' imports.
    ''' </summary>
    Private Sub ImportCYDetailsOfEveryClassOfShareCapital()
        On Error GoTo L1
        Dim dscmd As SqlClient.SqlDataAdapter
        Dim dsDetailsOfEveryClassOfShareCapital As New DataSet
        Dim dtDetailsOfEveryClassOfShareCapital As New DataTable
        Dim tran As SqlClient.SqlTransaction
        Dim datarws1 As DataRow
        Dim i As Integer
        Dim strElementName As String
        Dim StrParticular As String


        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = 3 Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        tran = cnDraleTix.BeginTransaction()
        ' This method writes to a different table from the debenture imports, but with the same
        ' four-column key.
        StrSql = "Delete From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        Dim cmd As SqlClient.SqlCommand
        Dim rws As Integer
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        cmd.Transaction = tran
        rws = cmd.ExecuteNonQuery

        StrSql = "Select * From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        dscmd = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dscmd.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dscmd.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        dscmd.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dscmd.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        dscmd.SelectCommand.Transaction = tran
        dscmd.Fill(dsDetailsOfEveryClassOfShareCapital, "DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        dtDetailsOfEveryClassOfShareCapital = dsDetailsOfEveryClassOfShareCapital.Tables("DetailsOfEveryClassOfShareCapitalAddBalanceSheet")


        With Sheet
            ' Row reading follows the same rules as the debenture imports: it starts at row 4,
            ' maps labels through dtLabelDefination, and stops at the first empty element name.
            For i = 4 To Sheet.Rows.Count
                StrParticular = Trim(CType(.Cells(i, 1), Excel.Range).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & StrParticular.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & StrParticular.Trim.Replace("'", "''") & "'")(0)("ElementName")
                Else
                    strElementName = StrParticular.Trim
                End If

                If strElementName = "" Then Exit For
                datarws1 = dtDetailsOfEveryClassOfShareCapital.NewRow


                datarws1("CompanyID") = intCompanyID
                datarws1("FY") = strFY
                datarws1("YearDetail") = strFY
                datarws1("ReportType") = intNatureOfReport
                datarws1("TypeOfShare") = strElementName
                ' Column 2 is the only text column. Every column from 3 to 27 is read as a number.
                datarws1("NatureOfShare") = CType(.Cells(i, 2), Excel.Range).Text.ToString
                ' Value2 returns the raw cell value without Excel's Currency or Date wrapping, and
                ' Val then turns it into a number, with 0 for non-numeric text.
                datarws1("NominalValuePerShareIssuedDuringPeriod") = Val(CType(.Cells(i, 3), Excel.Range).Value2)
                datarws1("NumberOfSharesIssuedInPublicOffering") = Val(CType(.Cells(i, 4), Excel.Range).Value2)
                datarws1("AmountOfPublicIssueDuringPeriod") = Val(CType(.Cells(i, 5), Excel.Range).Value2)
                datarws1("NumberOfSharesIssuedAsBonusShares") = Val(CType(.Cells(i, 6), Excel.Range).Value2)
                datarws1("AmountOfBonusIssueDuringPeriod") = Val(CType(.Cells(i, 7), Excel.Range).Value2)
                datarws1("NumberOfSharesIssuedAsRights") = Val(CType(.Cells(i, 8), Excel.Range).Value2)
                datarws1("AmountOfRightsIssueDuringPeriod") = Val(CType(.Cells(i, 9), Excel.Range).Value2)
                datarws1("NumberOfSharesIssuedInPrivatePlacement") = Val(CType(.Cells(i, 10), Excel.Range).Value2)
                datarws1("AmountOfPrivatePlacementIssueDuringPeriod") = Val(CType(.Cells(i, 11), Excel.Range).Value2)
                datarws1("NumberOfSharesIssuedAsPreferentialAllotment") = Val(CType(.Cells(i, 12), Excel.Range).Value2)
                datarws1("AmountOfPreferentialAllotmentIssueDuringPeriod") = Val(CType(.Cells(i, 13), Excel.Range).Value2)
                datarws1("NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash") = Val(CType(.Cells(i, 14), Excel.Range).Value2)
                datarws1("AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod") = Val(CType(.Cells(i, 15), Excel.Range).Value2)
                datarws1("NumberOfSharesIssuedUnderSchemeofAmalgamation") = Val(CType(.Cells(i, 16), Excel.Range).Value2)
                datarws1("AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod") = Val(CType(.Cells(i, 17), Excel.Range).Value2)
                datarws1("NumberOfGlobalDepositorySharesIssuedDuringPeriod") = Val(CType(.Cells(i, 18), Excel.Range).Value2)
                datarws1("AmountOfGlobalDepositoryIssueDuringPeriod") = Val(CType(.Cells(i, 19), Excel.Range).Value2)
                datarws1("NumberOfAmericanDepositorySharesIssuedDuringPeriod") = Val(CType(.Cells(i, 20), Excel.Range).Value2)
                datarws1("AmountOfAmericanDepositoryIssueDuringPeriod") = Val(CType(.Cells(i, 21), Excel.Range).Value2)
                datarws1("NumberOfOtherIssuesOfShares") = Val(CType(.Cells(i, 22), Excel.Range).Value2)
                datarws1("AmountOfOtherIssuesDuringPeriod") = Val(CType(.Cells(i, 23), Excel.Range).Value2)
                datarws1("NumberOfSharesArisingOutOfConversionOfSecurities") = Val(CType(.Cells(i, 24), Excel.Range).Value2)
                datarws1("AmountOfIssueArisingOutOfConversionOfSecuritiesDuringPeriod") = Val(CType(.Cells(i, 25), Excel.Range).Value2)
                ' The aggregate number and amount are taken from columns 26 and 27 as entered in
                ' the sheet. They are not summed from the issue columns before them.
                datarws1("AggregateNumberOfSharesIssuedDuringPeriod") = Val(CType(.Cells(i, 26), Excel.Range).Value2)
                datarws1("AggregateAmountOfIssuesDuringPeriod") = Val(CType(.Cells(i, 27), Excel.Range).Value2)
                dtDetailsOfEveryClassOfShareCapital.Rows.Add(datarws1)
            Next
        End With
        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(dscmd)
        cmdBuilder.GetInsertCommand().Transaction = tran

        Dim Count As Integer
        ' Inserts every added share-capital row inside the transaction. Any failing row sends
        ' control to L1, so none of them are committed.
        Count = dscmd.Update(dtDetailsOfEveryClassOfShareCapital)
        tran.Commit()

        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' As in the debenture imports, the error is logged and the transaction is handed to
        ' RollbackTransaction, and the method then returns without raising.
        LogError(Err.Description, "frmAddtInfoRegToBalSht _ btnSaveShareDetails")
        RollbackTransaction(tran)

        Resume L0
    End Sub

End Class
