' Copies rows from an Excel worksheet into SQL Server tables, one table and year at a time. Each
' import method works inside one transaction on the shared cnDraleTix connection. It first deletes
' the rows that match the current company, FY, report type and year detail. It then loads the
' table's empty schema with the same filter, builds one DataRow per worksheet row and inserts them
' all through a command builder. The outcome goes into the shared blnUploadStatus flag, and errors
' are handed to LogError and RollbackTransaction.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits Form

    ''' <summary>
    ''' Gives the delete and the select the same four filter values, so the select matches exactly
    ''' the rows the delete removed. Only YearDetail varies by caller: strFY for current-year
    ''' imports and strPreviousYear for previous-year imports. The FY parameter is always strFY.
    ''' </summary>
    Private Sub AddImportFilterParameters(ByVal command As SqlCommand, ByVal yearDetail As String)
        command.Parameters.AddWithValue("@CompanyID", intCompanyID)
        command.Parameters.AddWithValue("@FY", strFY)
        command.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        command.Parameters.AddWithValue("@YearDetail", yearDetail)
    End Sub

    ''' <summary>
    ''' Replaces the previous-year share-class rows for this company, FY and report type with the
    ''' rows read from Sheet, starting at row 4.
    ''' </summary>
    Private Sub ImportPYDetailsOfEveryClassOfShareCapital()
        On Error GoTo Errorhandler

        Dim SqlString As String
        Dim sqlCommand As SqlCommand
        Dim DbDataAdapter As SqlDataAdapter
        Dim DbDataSet As New DataSet
        Dim dtblData As New DataTable

        '----------------------------------------------------------------
        'Save data into Details of every class of share capital - Additional Info  
        '---------------------------------------------------------------
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' The connection is shared across the form, so it is rebuilt and reopened only when
            ' Closed or Broken; an already open connection is reused as it is.
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        SqlString = StrSql
        ' The delete, the schema select and the later inserts all run on this transaction, so an
        ' error at any point can undo the delete along with any partial inserts.
        Dim trn As SqlTransaction = cnDraleTix.BeginTransaction()
        sqlCommand = New SqlCommand(SqlString, cnDraleTix, trn)
        AddImportFilterParameters(sqlCommand, strPreviousYear)
        sqlCommand.ExecuteNonQuery()

        ' It runs after the delete and inside the same transaction, so it sees no matching rows;
        ' the fill only supplies the column schema that NewRow needs.
        StrSql = "Select * From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        SqlString = StrSql

        DbDataAdapter = New SqlDataAdapter(SqlString, cnDraleTix)
        ' A command on a connection with a pending local transaction must carry that transaction,
        ' or SqlClient refuses to execute it.
        DbDataAdapter.SelectCommand.Transaction = trn
        AddImportFilterParameters(DbDataAdapter.SelectCommand, strPreviousYear)
        DbDataAdapter.Fill(DbDataSet, "DetailsOfEveryClassOfShareCapitalAddBalanceSheet")

        dtblData = DbDataSet.Tables("DetailsOfEveryClassOfShareCapitalAddBalanceSheet")

        ' The first three worksheet rows are never read, and the loop ends at the first row whose
        ' first cell trims to an empty string.
        For i As Integer = 4 To Sheet.Rows.Count

            ' Text is the cell's displayed, formatted string, so it matches what the user sees
            ' rather than the raw stored value.
            Dim result = Trim(Sheet.Cells(i, 1).Text.ToString())

            If (result = "") Then
                Exit For
            End If

            Dim NewRow As DataRow
            NewRow = dtblData.NewRow
            NewRow.Item("CompanyID") = intCompanyID
            NewRow.Item("FY") = strFY
            NewRow.Item("YearDetail") = strPreviousYear
            NewRow.Item("ReportType") = intNatureOfReport
            NewRow.Item("TypeOfShare") = result
            NewRow.Item("NatureOfShare") = Sheet.Cells(i, 2).Text.ToString()
            ' Val reads only the leading numeric part of its argument's string form, so a
            ' non-numeric cell becomes 0 instead of raising an error; for example "25 each" gives
            ' 25.
            NewRow.Item("NominalValuePerShareIssuedDuringPeriod") = Val(Sheet.Cells(i, 3).Value2)
            NewRow.Item("NumberOfSharesIssuedInPublicOffering") = Val(Sheet.Cells(i, 4).Value2)
            NewRow.Item("AmountOfPublicIssueDuringPeriod") = Val(Sheet.Cells(i, 5).Value2)
            NewRow.Item("NumberOfSharesIssuedAsBonusShares") = Val(Sheet.Cells(i, 6).Value2)
            NewRow.Item("AmountOfBonusIssueDuringPeriod") = Val(Sheet.Cells(i, 7).Value2)
            NewRow.Item("NumberOfSharesIssuedAsRights") = Val(Sheet.Cells(i, 8).Value2)
            NewRow.Item("AmountOfRightsIssueDuringPeriod") = Val(Sheet.Cells(i, 9).Value2)

            NewRow.Item("NumberOfSharesIssuedInPrivatePlacement") = Val(Sheet.Cells(i, 10).Value2)
            NewRow.Item("AmountOfPrivatePlacementIssueDuringPeriod") = Val(Sheet.Cells(i, 11).Value2)
            NewRow.Item("NumberOfSharesIssuedAsPreferentialAllotment") = Val(Sheet.Cells(i, 12).Value2)
            NewRow.Item("AmountOfPreferentialAllotmentIssueDuringPeriod") = Val(Sheet.Cells(i, 13).Value2)

            NewRow.Item("NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash") = Val(Sheet.Cells(i, 14).Value2)
            NewRow.Item("AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod") = Val(Sheet.Cells(i, 15).Value2)
            NewRow.Item("NumberOfSharesIssuedUnderSchemeofAmalgamation") = Val(Sheet.Cells(i, 16).Value2)
            NewRow.Item("AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod") = Val(Sheet.Cells(i, 17).Value2)
            NewRow.Item("NumberOfGlobalDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(i, 18).Value2)
            NewRow.Item("AmountOfGlobalDepositoryIssueDuringPeriod") = Val(Sheet.Cells(i, 19).Value2)
            NewRow.Item("NumberOfAmericanDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(i, 20).Value2)
            NewRow.Item("AmountOfAmericanDepositoryIssueDuringPeriod") = Val(Sheet.Cells(i, 21).Value2)
            NewRow.Item("NumberOfOtherIssuesOfShares") = Val(Sheet.Cells(i, 22).Value2)
            NewRow.Item("AmountOfOtherIssuesDuringPeriod") = Val(Sheet.Cells(i, 23).Value2)
            NewRow.Item("NumberOfSharesArisingOutOfConversionOfSecurities") = Val(Sheet.Cells(i, 24).Value2)
            NewRow.Item("AmountOfIssueArisingOutOfConversionOfSecuritiesDuringPeriod") = Val(Sheet.Cells(i, 25).Value2)
            NewRow.Item("AggregateNumberOfSharesIssuedDuringPeriod") = Val(Sheet.Cells(i, 26).Value2)
            NewRow.Item("AggregateAmountOfIssuesDuringPeriod") = Val(Sheet.Cells(i, 27).Value2)
            ' Every added row is in the Added state, so the later Update issues only inserts.
            dtblData.Rows.Add(NewRow)
        Next

        ' The builder derives its insert statement from the adapter's Select * command, which is
        ' why that query must cover the target table's columns.
        Dim cmdBuilder As New SqlCommandBuilder(DbDataAdapter)
        ' The builder's generated insert needs the same transaction as the delete, for the same
        ' reason as the select command.
        cmdBuilder.GetInsertCommand().Transaction = trn
        DbDataAdapter.Update(dtblData)
        ' Commit comes only after every worksheet row is inserted, so readers never see the table
        ' with the old rows gone and the new ones only half written.
        trn.Commit()
        ' blnUploadStatus holds only the outcome of the most recent import call, so a caller that
        ' runs several imports must check it after each one.
        blnUploadStatus = True
        Exit Sub
' On Error GoTo sends any runtime error here, including a worksheet or column-name error raised
' inside the loop, after any statement up to the commit.
Errorhandler:
        LogError(Err.Description, "frmAddtInfoRegToBalSht _ btnSaveShareDetails")
        RollbackTransaction(trn)
        blnUploadStatus = False
    End Sub

    ''' <summary>
    ''' Replaces the current-year goods rows, with YearDetail equal to strFY, with rows read from
    ''' the worksheet.
    ''' </summary>
    Private Sub ImportCYDetailsOfGoods()
        On Error GoTo Errorhandler

        Dim SqlString As String
        Dim sqlCommand As SqlCommand
        Dim DbDataAdapter As SqlDataAdapter
        Dim DbDataSet As New DataSet
        Dim dtblData As New DataTable

        '----------------------------------------------------------------
        'Save data into Details of goods   
        '---------------------------------------------------------------
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        SqlString = StrSql
        Dim trn As SqlTransaction = cnDraleTix.BeginTransaction()
        sqlCommand = New SqlCommand(SqlString, cnDraleTix, trn)
        AddImportFilterParameters(sqlCommand, strFY)
        sqlCommand.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        SqlString = StrSql

        DbDataAdapter = New SqlDataAdapter(SqlString, cnDraleTix)
        DbDataAdapter.SelectCommand.Transaction = trn
        AddImportFilterParameters(DbDataAdapter.SelectCommand, strFY)
        DbDataAdapter.Fill(DbDataSet, "DetailsOfGoods")

        dtblData = DbDataSet.Tables("DetailsOfGoods")

        For i As Integer = 4 To Sheet.Rows.Count

            Dim strElementName As String


            Dim result = Trim(Sheet.Cells(i, 1).Text.ToString())
            ' Single quotes are doubled so the label is a valid DataTable filter literal; for
            ' example, a label Men's wear becomes 'Men''s wear'. When a StandardLabel matches, its
            ' first row's ElementName is stored in place of the label text.
            If dtLabelDefination.Select("StandardLabel ='" & result.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & result.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                ' If no label matches, the trimmed cell text is stored as the class unchanged.
                strElementName = result.Trim()
            End If

            ' An empty first cell maps to no label match and an empty name, so this is where the
            ' loop ends.
            If (strElementName = "") Then
                Exit For
            End If

            Dim NewRow As DataRow
            NewRow = dtblData.NewRow
            NewRow.Item("CompanyID") = intCompanyID
            NewRow.Item("FY") = strFY
            ' For current-year rows, YearDetail and FY hold the same value.
            NewRow.Item("YearDetail") = strFY
            NewRow.Item("ReportType") = intNatureOfReport
            NewRow.Item("ClassOfGoods") = strElementName
            NewRow.Item("NatureOfGoods") = Sheet.Cells(i, 2).Text.ToString()
            ' These numeric cells use Value instead of Value2, so date- or currency-formatted
            ' cells reach Val as Date or Decimal objects rather than raw doubles.
            NewRow.Item("ValueOfGoodsSold") = Val(Sheet.Cells(i, 3).Value)
            NewRow.Item("QuantityOfGoodsSold") = Val(Sheet.Cells(i, 4).Value)
            NewRow.Item("ValueOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(i, 5).Value)
            NewRow.Item("QuantityOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(i, 6).Value)
            NewRow.Item("ValueOfStockOfGoods") = Val(Sheet.Cells(i, 7).Value)
            NewRow.Item("QuantityOfStockOfGoods") = Val(Sheet.Cells(i, 8).Value)
            ' The unit is taken as displayed text and is not converted.
            NewRow.Item("UnitOfMeasurementOfGoods") = Sheet.Cells(i, 9).Text.ToString()

            dtblData.Rows.Add(NewRow)
        Next

        Dim cmdBuilder As New SqlCommandBuilder(DbDataAdapter)
        cmdBuilder.GetInsertCommand().Transaction = trn
        DbDataAdapter.Update(dtblData)
        trn.Commit()
        blnUploadStatus = True
        Exit Sub
Errorhandler:
        LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        RollbackTransaction(trn)
        blnUploadStatus = False
    End Sub


    ''' <summary>
    ''' Works the same as ImportCYDetailsOfGoods but for the previous year: FY stays strFY, while
    ''' the delete filter and each new row use strPreviousYear as YearDetail.
    ''' </summary>
    Private Sub ImportPYDetailsOfGoods()
        On Error GoTo Errorhandler

        Dim SqlString As String
        Dim sqlCommand As SqlCommand
        Dim DbDataAdapter As SqlDataAdapter
        Dim DbDataSet As New DataSet
        Dim dtblData As New DataTable

        '----------------------------------------------------------------
        'Save data into Details of goods   
        '---------------------------------------------------------------
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        SqlString = StrSql
        Dim trn As SqlTransaction = cnDraleTix.BeginTransaction()
        sqlCommand = New SqlCommand(SqlString, cnDraleTix, trn)
        ' Only rows for the previous year detail are removed, so current-year goods rows under the
        ' same FY stay in place.
        AddImportFilterParameters(sqlCommand, strPreviousYear)
        sqlCommand.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        SqlString = StrSql

        DbDataAdapter = New SqlDataAdapter(SqlString, cnDraleTix)
        DbDataAdapter.SelectCommand.Transaction = trn
        AddImportFilterParameters(DbDataAdapter.SelectCommand, strPreviousYear)
        DbDataAdapter.Fill(DbDataSet, "DetailsOfGoods")

        dtblData = DbDataSet.Tables("DetailsOfGoods")

        For i As Integer = 4 To Sheet.Rows.Count

            Dim strElementName As String


            Dim result = Trim(Sheet.Cells(i, 1).Text.ToString())
            ' The label lookup matches the current-year import, so a worksheet label maps to the
            ' same ElementName in both years.
            If dtLabelDefination.Select("StandardLabel ='" & result.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & result.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = result.Trim()
            End If


            If (strElementName = "") Then
                Exit For
            End If

            Dim NewRow As DataRow
            NewRow = dtblData.NewRow
            NewRow.Item("CompanyID") = intCompanyID
            NewRow.Item("FY") = strFY
            ' The year appears twice: the row is filed under FY strFY but tagged with the previous
            ' year, which is how current and previous figures share one FY.
            NewRow.Item("YearDetail") = strPreviousYear
            NewRow.Item("ReportType") = intNatureOfReport
            NewRow.Item("ClassOfGoods") = strElementName
            NewRow.Item("NatureOfGoods") = Sheet.Cells(i, 2).Text.ToString()
            NewRow.Item("ValueOfGoodsSold") = Val(Sheet.Cells(i, 3).Value)
            NewRow.Item("QuantityOfGoodsSold") = Val(Sheet.Cells(i, 4).Value)
            NewRow.Item("ValueOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(i, 5).Value)
            NewRow.Item("QuantityOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(i, 6).Value)
            NewRow.Item("ValueOfStockOfGoods") = Val(Sheet.Cells(i, 7).Value)
            NewRow.Item("QuantityOfStockOfGoods") = Val(Sheet.Cells(i, 8).Value)
            NewRow.Item("UnitOfMeasurementOfGoods") = Sheet.Cells(i, 9).Text.ToString()

            dtblData.Rows.Add(NewRow)
        Next

        Dim cmdBuilder As New SqlCommandBuilder(DbDataAdapter)
        cmdBuilder.GetInsertCommand().Transaction = trn
        ' The insert command already carries trn, so the inserts commit or roll back with the
        ' earlier delete.
        DbDataAdapter.Update(dtblData)
        trn.Commit()
        blnUploadStatus = True
        Exit Sub
' The rollback also undoes this method's delete, so the previous-year rows stay as they were if
' any insert fails.
Errorhandler:
        LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        RollbackTransaction(trn)
        blnUploadStatus = False
    End Sub

End Class
