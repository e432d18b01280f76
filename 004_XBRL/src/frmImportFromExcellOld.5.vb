' Replaces the stored rows for one company, financial year, report type and year detail with rows
' read from the worksheet in Sheet. Each sub deletes the matching rows, fills a DataTable with the
' same filter to get the table's columns, appends one row per sheet row from row 4 until the first
' blank key, and lets a SqlCommandBuilder turn those new rows into inserts. The share-capital
' import tags rows with strPreviousYear, current-year goods with strFY and previous-year goods
' with strPreviousYear. The goods imports swap a first-column label for its ElementName from
' dtLabelDefination when one matches. Success sets blnUploadStatus to True; failures go to
' LogError.
Imports System.Data.SqlClient

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    Private Sub ImportPYDetailsOfEveryClassOfShareCapital()
        ' Any failure jumps to L1, logs the error and leaves the sub without setting
        ' blnUploadStatus. The delete and any inserts are rolled back there.
        On Error GoTo L1
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' The shared connection is reopened only when Closed or Broken; an already open connection
        ' is reused as it stands.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ' Once this local transaction is pending, SqlClient rejects any command on cnDraleTix that
        ' is not given this transaction. That is why both the delete and the select are bound to
        ' trans.
        Dim trans As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmd As SqlCommand
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = trans
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If strFY is Nothing, an empty string is sent as the parameter value instead.
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmd.ExecuteNonQuery()

        ' Uses the same filter as the delete, so inside the transaction it matches none of the
        ' rows just removed. The fill mainly supplies the column layout that NewRow needs.
        StrSql = "Select * From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = trans
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        da.Fill(ds, "DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        dt = ds.Tables("DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        With Sheet
            Dim intRowCount As Integer = Sheet.Rows.Count
            ' Data starts at sheet row 4. The loop stops at the first row whose first column is
            ' blank after trimming, so one empty row ends the import.
            For intRow As Integer = 4 To intRowCount
                ' Text is the cell's displayed string, not its raw value.
                Dim strTypeOfShare As String = Trim(Sheet.Cells(intRow, 1).Text.ToString)
                If strTypeOfShare = "" Then
                    Exit For
                End If
                Dim dr As DataRow
                dr = dt.NewRow
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("YearDetail") = strPreviousYear
                dr("ReportType") = intNatureOfReport
                dr("TypeOfShare") = strTypeOfShare
                dr("NatureOfShare") = Sheet.Cells(intRow, 2).Text.ToString
                ' Value2 is the raw cell value. Val parses its leading numeric part, so a number
                ' 1500 gives 1500, while the text "1,500" stops at the comma and gives 1.
                dr("NominalValuePerShareIssuedDuringPeriod") = Val(Sheet.Cells(intRow, 3).Value2)
                dr("NumberOfSharesIssuedInPublicOffering") = Val(Sheet.Cells(intRow, 4).Value2)
                dr("AmountOfPublicIssueDuringPeriod") = Val(Sheet.Cells(intRow, 5).Value2)
                dr("NumberOfSharesIssuedAsBonusShares") = Val(Sheet.Cells(intRow, 6).Value2)
                dr("AmountOfBonusIssueDuringPeriod") = Val(Sheet.Cells(intRow, 7).Value2)
                dr("NumberOfSharesIssuedAsRights") = Val(Sheet.Cells(intRow, 8).Value2)
                dr("AmountOfRightsIssueDuringPeriod") = Val(Sheet.Cells(intRow, 9).Value2)
                dr("NumberOfSharesIssuedInPrivatePlacement") = Val(Sheet.Cells(intRow, 10).Value2)
                dr("AmountOfPrivatePlacementIssueDuringPeriod") = Val(Sheet.Cells(intRow, 11).Value2)
                dr("NumberOfSharesIssuedAsPreferentialAllotment") = Val(Sheet.Cells(intRow, 12).Value2)
                dr("AmountOfPreferentialAllotmentIssueDuringPeriod") = Val(Sheet.Cells(intRow, 13).Value2)
                dr("NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash") = Val(Sheet.Cells(intRow, 14).Value2)
                dr("AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod") = Val(Sheet.Cells(intRow, 15).Value2)
                dr("NumberOfSharesIssuedUnderSchemeofAmalgamation") = Val(Sheet.Cells(intRow, 16).Value2)
                dr("AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod") = Val(Sheet.Cells(intRow, 17).Value2)
                dr("NumberOfGlobalDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(intRow, 18).Value2)
                dr("AmountOfGlobalDepositoryIssueDuringPeriod") = Val(Sheet.Cells(intRow, 19).Value2)
                dr("NumberOfAmericanDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(intRow, 20).Value2)
                dr("AmountOfAmericanDepositoryIssueDuringPeriod") = Val(Sheet.Cells(intRow, 21).Value2)
                dr("NumberOfOtherIssuesOfShares") = Val(Sheet.Cells(intRow, 22).Value2)
                dr("AmountOfOtherIssuesDuringPeriod") = Val(Sheet.Cells(intRow, 23).Value2)
                dr("NumberOfSharesArisingOutOfConversionOfSecurities") = Val(Sheet.Cells(intRow, 24).Value2)
                dr("AmountOfIssueArisingOutOfConversionOfSecuritiesDuringPeriod") = Val(Sheet.Cells(intRow, 25).Value2)
                dr("AggregateNumberOfSharesIssuedDuringPeriod") = Val(Sheet.Cells(intRow, 26).Value2)
                dr("AggregateAmountOfIssuesDuringPeriod") = Val(Sheet.Cells(intRow, 27).Value2)
                dt.Rows.Add(dr)
            Next
        End With
        Dim objCmdBuilder As New SqlClient.SqlCommandBuilder
        ' The builder attached to da derives insert commands from the single-table select. Every
        ' row in dt was added with NewRow, so Update issues only inserts.
        objCmdBuilder = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)
        ' The transaction is committed before the status flag is set, so blnUploadStatus is True
        ' only after the rows are stored.
        trans.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmAddtInfoRegToBalSht _ btnSaveShareDetails")
        ' trans is Nothing if the error came before BeginTransaction. A committed or rolled-back
        ' SqlTransaction has no Connection, so this check skips a second Rollback.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
            trans.Rollback()
        End If
        ' Resume clears the error and leaves through L0's Exit Sub.
        Resume L0
    End Sub
    ''' <summary>
    ''' Imports current-year goods rows: both FY and YearDetail are strFY. Column 1 holds the class
    ''' label, columns 3–8 numeric values and column 9 the unit.
    ''' </summary>
    Private Sub ImportCYDetailsOfGoods()
        ' On any failure, control jumps to L1, which logs the error and rolls back the pending
        ' delete and inserts. blnUploadStatus is left unchanged.
        On Error GoTo L1
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' YearDetail uses strFY here, so only current-year rows are deleted and later reinserted.
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        ' The transaction begins after the command is built but before it runs. Binding it on the
        ' next line before ExecuteNonQuery is what the pending-transaction rule requires.
        Dim trans As SqlTransaction = cnDraleTix.BeginTransaction()
        cmd.Transaction = trans
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        ' The select must carry the same transaction, or Fill would be rejected while the delete
        ' is uncommitted.
        da.SelectCommand.Transaction = trans
        da.Fill(ds, "DetailsOfGoods")
        dt = ds.Tables("DetailsOfGoods")
        With Sheet
            Dim intRowCount As Integer = Sheet.Rows.Count
            For intRow As Integer = 4 To intRowCount
                Dim strNewValue As String
                Dim strLabel = Trim(Sheet.Cells(intRow, 1).Text.ToString)
                ' Single quotes are doubled to escape them inside the DataTable filter: a label
                ' Men's wear becomes 'Men''s wear'. The first matching row's ElementName is used;
                ' with no match, the trimmed label itself is stored.
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strNewValue = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    strNewValue = strLabel.Trim
                End If
                ' The loop ends on the mapped value rather than the raw cell. Only an empty result
                ' stops it.
                If strNewValue = "" Then
                    Exit For
                End If
                Dim dr As DataRow
                dr = dt.NewRow
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("YearDetail") = strFY
                dr("ReportType") = intNatureOfReport
                dr("ClassOfGoods") = strNewValue
                dr("NatureOfGoods") = Sheet.Cells(intRow, 2).Text.ToString
                ' Value, unlike Value2, can return date or currency types for formatted cells
                ' before Val parses them.
                dr("ValueOfGoodsSold") = Val(Sheet.Cells(intRow, 3).[Value])
                dr("QuantityOfGoodsSold") = Val(Sheet.Cells(intRow, 4).[Value])
                dr("ValueOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRow, 5).[Value])
                dr("QuantityOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRow, 6).[Value])
                dr("ValueOfStockOfGoods") = Val(Sheet.Cells(intRow, 7).[Value])
                dr("QuantityOfStockOfGoods") = Val(Sheet.Cells(intRow, 8).[Value])
                ' The unit is stored as the displayed text, without numeric conversion.
                dr("UnitOfMeasurementOfGoods") = Sheet.Cells(intRow, 9).Text.ToString
                dt.Rows.Add(dr)
            Next
        End With
        Dim objCmdBuilder As New SqlClient.SqlCommandBuilder
        objCmdBuilder = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)
        trans.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        ' Rollback runs only while the transaction is still attached to a connection, which covers
        ' failures after BeginTransaction but before Commit.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then
            trans.Rollback()
        End If
        Resume L0
    End Sub

    ''' <summary>
    ''' Imports previous-year goods rows with the same column layout and label mapping as the
    ''' current-year import, but with YearDetail set to strPreviousYear.
    ''' </summary>
    Private Sub ImportPYDetailsOfGoods()
        On Error GoTo L1
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        ' This delete runs with no transaction. It takes effect when it executes and is not undone
        ' if the later steps fail.
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [DetailsOfGoods] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        ' Runs after the delete with the same filter, so the table comes back without the rows
        ' just removed.
        da.Fill(ds, "DetailsOfGoods")
        dt = ds.Tables("DetailsOfGoods")
        With Sheet
            Dim intRowCount As Integer = Sheet.Rows.Count
            For intRow As Integer = 4 To intRowCount
                Dim strNewValue As String
                Dim strLabel = Trim(Sheet.Cells(intRow, 1).Text.ToString)
                ' The label lookup and quote escaping work as in the current-year import: a
                ' matching StandardLabel is replaced by its ElementName.
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strNewValue = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    strNewValue = strLabel.Trim
                End If
                If strNewValue = "" Then
                    Exit For
                End If
                Dim dr As DataRow
                dr = dt.NewRow
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                ' Rows are written with strPreviousYear, matching the filter of the delete and
                ' select above.
                dr("YearDetail") = strPreviousYear
                dr("ReportType") = intNatureOfReport
                dr("ClassOfGoods") = strNewValue
                dr("NatureOfGoods") = Sheet.Cells(intRow, 2).Text.ToString
                dr("ValueOfGoodsSold") = Val(Sheet.Cells(intRow, 3).[Value])
                dr("QuantityOfGoodsSold") = Val(Sheet.Cells(intRow, 4).[Value])
                dr("ValueOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRow, 5).[Value])
                dr("QuantityOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRow, 6).[Value])
                dr("ValueOfStockOfGoods") = Val(Sheet.Cells(intRow, 7).[Value])
                dr("QuantityOfStockOfGoods") = Val(Sheet.Cells(intRow, 8).[Value])
                dr("UnitOfMeasurementOfGoods") = Sheet.Cells(intRow, 9).Text.ToString
                dt.Rows.Add(dr)
            Next
        End With
        Dim objCmdBuilder As New SqlClient.SqlCommandBuilder
        objCmdBuilder = New SqlClient.SqlCommandBuilder(da)
        ' No Commit follows, because each insert issued here is applied on its own.
        da.Update(dt)
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' The error path only logs and exits. Rows already deleted or inserted stay in place, and
        ' blnUploadStatus is not set.
        LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        Resume L0
    End Sub

End Class
