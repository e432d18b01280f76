' Replaces one company's share capital, goods and raw material detail rows for a financial year
' and report type with rows read from the worksheet in Sheet. Each method takes the same path:
' reopen cnDraleTix if needed, delete the stored rows matching CompanyID, FY, ReportType and
' YearDetail, fill a DataTable with that same key to get the table's columns, add one row per
' sheet line from row 4 down to the first blank first cell, then let a SqlCommandBuilder produce
' the inserts that Update sends. Methods marked CY write strFY into YearDetail and those marked PY
' write strPreviousYear, so both sets can sit under one FY and each import replaces only its own
' set. Sheet, the company and year fields, dtLabelDefination and the connection are shared form
' state that must be set before a call. blnUploadStatus becomes True only when a method returns
' without throwing.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Previous-year share capital import. Unlike the goods and raw material imports, its delete,
    ''' read and inserts all run inside one transaction on cnDraleTix.
    ''' </summary>
    Private Sub ImportPYDetailsOfEveryClassOfShareCapital()
        Dim SqlDaDetailsCapital As SqlDataAdapter
        Dim DsDetailsOfCapital As New DataSet
        Dim DtDetailsOfCapital As New DataTable

        ' A closed or broken connection is replaced with a new one from strRegConnectionString.
        ' Any other state reuses cnDraleTix as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' BeginTransaction relies on the connection opened above. Every command that follows must
        ' be given this transaction, because SqlClient refuses to run a command on a connection
        ' with a pending local transaction unless that command's Transaction is set.
        Dim trnDetailsCapital As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' The delete runs before the sheet is read. If any later step throws, the transaction is
        ' rolled back and the stored rows for this company, year and report type are kept.
        StrSql = "Delete From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim SqlCmDelDetailsCapital As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        SqlCmDelDetailsCapital.Transaction = trnDetailsCapital
        ' A Nothing year is passed as an empty string, so the parameter always carries a value.
        ' CompanyID and ReportType are numbers written straight into the SQL text.
        SqlCmDelDetailsCapital.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmDelDetailsCapital.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        SqlCmDelDetailsCapital.ExecuteNonQuery()

        ' After the delete this select returns no rows. It is filled only to give the DataTable
        ' the table's columns, and to give the adapter a SelectCommand from which
        ' SqlCommandBuilder can derive the INSERT.
        StrSql = "Select * From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        SqlDaDetailsCapital = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        SqlDaDetailsCapital.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlDaDetailsCapital.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        ' Set before Fill so that the read runs inside the transaction. Without it, Fill would
        ' fail on the connection that has a pending transaction.
        SqlDaDetailsCapital.SelectCommand.Transaction = trnDetailsCapital
        SqlDaDetailsCapital.Fill(DsDetailsOfCapital, "DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        DtDetailsOfCapital = DsDetailsOfCapital.Tables("DetailsOfEveryClassOfShareCapitalAddBalanceSheet")

        Dim drDetailsOfCapital As DataRow
        Dim intRowIndex As Integer
        Dim strExcelFileTitle As String

        ' Data starts on row 4. The loop ends at the first row whose first cell is blank after
        ' trimming, so rows below a gap are never read.
        For intRowIndex = 4 To Sheet.Rows.Count
            ' Text is the cell's displayed text, so the share type is stored exactly as it is
            ' formatted in the sheet.
            strExcelFileTitle = Trim(Sheet.Cells(intRowIndex, 1).Text)
            If strExcelFileTitle = "" Then
                Exit For
            End If
            drDetailsOfCapital = DtDetailsOfCapital.NewRow
            drDetailsOfCapital("CompanyID") = intCompanyID
            drDetailsOfCapital("FY") = strFY
            drDetailsOfCapital("YearDetail") = strPreviousYear
            drDetailsOfCapital("ReportType") = intNatureOfReport
            drDetailsOfCapital("TypeOfShare") = strExcelFileTitle
            drDetailsOfCapital("NatureOfShare") = Sheet.Cells(intRowIndex, 2).Text.ToString
            ' Val parses the leading number of the cell value and yields 0 when there is none; for
            ' example, a text cell holding "1,234" gives 1 because the comma stops the parse.
            drDetailsOfCapital("NominalValuePerShareIssuedDuringPeriod") = Val(Sheet.Cells(intRowIndex, 3).Value2)
            drDetailsOfCapital("NumberOfSharesIssuedInPublicOffering") = Val(Sheet.Cells(intRowIndex, 4).Value2)
            drDetailsOfCapital("AmountOfPublicIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 5).Value2)
            drDetailsOfCapital("NumberOfSharesIssuedAsBonusShares") = Val(Sheet.Cells(intRowIndex, 6).Value2)
            drDetailsOfCapital("AmountOfBonusIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 7).Value2)
            drDetailsOfCapital("NumberOfSharesIssuedAsRights") = Val(Sheet.Cells(intRowIndex, 8).Value2)
            drDetailsOfCapital("AmountOfRightsIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 9).Value2)
            drDetailsOfCapital("NumberOfSharesIssuedInPrivatePlacement") = Val(Sheet.Cells(intRowIndex, 10).Value2)
            drDetailsOfCapital("AmountOfPrivatePlacementIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 11).Value2)
            drDetailsOfCapital("NumberOfSharesIssuedAsPreferentialAllotment") = Val(Sheet.Cells(intRowIndex, 12).Value2)
            drDetailsOfCapital("AmountOfPreferentialAllotmentIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 13).Value2)
            drDetailsOfCapital("NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash") = Val(Sheet.Cells(intRowIndex, 14).Value2)
            drDetailsOfCapital("AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod") = Val(Sheet.Cells(intRowIndex, 15).Value2)
            drDetailsOfCapital("NumberOfSharesIssuedUnderSchemeofAmalgamation") = Val(Sheet.Cells(intRowIndex, 16).Value2)
            drDetailsOfCapital("AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod") = Val(Sheet.Cells(intRowIndex, 17).Value2)
            drDetailsOfCapital("NumberOfGlobalDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(intRowIndex, 18).Value2)
            drDetailsOfCapital("AmountOfGlobalDepositoryIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 19).Value2)
            drDetailsOfCapital("NumberOfAmericanDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(intRowIndex, 20).Value2)
            drDetailsOfCapital("AmountOfAmericanDepositoryIssueDuringPeriod") = Val(Sheet.Cells(intRowIndex, 21).Value2)
            drDetailsOfCapital("NumberOfOtherIssuesOfShares") = Val(Sheet.Cells(intRowIndex, 22).Value2)
            drDetailsOfCapital("AmountOfOtherIssuesDuringPeriod") = Val(Sheet.Cells(intRowIndex, 23).Value2)
            drDetailsOfCapital("NumberOfSharesArisingOutOfConversionOfSecurities") = Val(Sheet.Cells(intRowIndex, 24).Value2)
            drDetailsOfCapital("AmountOfIssueArisingOutOfConversionOfSecuritiesDuringPeriod") = Val(Sheet.Cells(intRowIndex, 25).Value2)
            ' The aggregate number and amount are taken as entered in columns 26 and 27. Nothing
            ' here checks them against the per-route columns 4 to 25.
            drDetailsOfCapital("AggregateNumberOfSharesIssuedDuringPeriod") = Val(Sheet.Cells(intRowIndex, 26).Value2)
            drDetailsOfCapital("AggregateAmountOfIssuesDuringPeriod") = Val(Sheet.Cells(intRowIndex, 27).Value2)
            ' Rows.Add marks each new row Added, so Update below sends exactly one INSERT per
            ' sheet row.
            DtDetailsOfCapital.Rows.Add(drDetailsOfCapital)
        Next intRowIndex
        Dim sqlCmDetailsCapitalBuilder As New SqlClient.SqlCommandBuilder()
        sqlCmDetailsCapitalBuilder = New SqlClient.SqlCommandBuilder(SqlDaDetailsCapital)
        ' Taking the insert command from the builder lets its Transaction be set to the open
        ' transaction before Update runs it.
        SqlDaDetailsCapital.InsertCommand = sqlCmDetailsCapitalBuilder.GetInsertCommand()
        SqlDaDetailsCapital.InsertCommand.Transaction = trnDetailsCapital
        SqlDaDetailsCapital.Update(DtDetailsOfCapital)
        ' Commit runs only after every insert has succeeded, so the delete and the new rows become
        ' visible together.
        trnDetailsCapital.Commit()
        Catch
            ' Throw rethrows the same exception after the rollback, so the caller sees the
            ' original error and the status assignment below is skipped.
            trnDetailsCapital.Rollback()
            Throw
        End Try
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Current-year goods import: YearDetail is strFY in the filter and in every new row. The
    ''' delete, read and inserts run as separate commands with no transaction, so the delete takes
    ''' effect as soon as ExecuteNonQuery returns, even if the sheet read or Update later throws.
    ''' </summary>
    Private Sub ImportCYDetailsOfGoods()
        Dim SqlDaDetailsOfGoods As SqlDataAdapter
        Dim DsDetailsOfGoods As New DataSet
        Dim DtDetailsOfGoods As New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DetailsOfGoods] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim CmdDelDetailsOfGoods As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelDetailsOfGoods.Parameters.AddWithValue("@FY", If(strFY, ""))
        CmdDelDetailsOfGoods.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        CmdDelDetailsOfGoods.ExecuteNonQuery()

        ' Filled with the same key as the delete, so it brings back only the table's columns and a
        ' SelectCommand for the builder.
        StrSql = "Select * From [DetailsOfGoods] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        SqlDaDetailsOfGoods = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        SqlDaDetailsOfGoods.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlDaDetailsOfGoods.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        SqlDaDetailsOfGoods.Fill(DsDetailsOfGoods, "DetailsOfGoods")
        DtDetailsOfGoods = DsDetailsOfGoods.Tables("DetailsOfGoods")


        Dim drDetailsOfGoods As DataRow
        Dim intRowIndex As Integer
        Dim strExcelFileTitle As String
        Dim strElementName As String
        Dim strStandardLabel As String
        For intRowIndex = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(Sheet.Cells(intRowIndex, 1).Text)
            ' The column 1 standard label is looked up in dtLabelDefination, with quotes doubled
            ' for the Select filter, so Men's wear becomes 'Men''s wear'. A match stores the first
            ' matching row's ElementName; otherwise the trimmed label itself is stored.
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim
            End If
            strExcelFileTitle = strElementName
            ' The blank test runs on the mapped name, so the loop ends only when the lookup result
            ' is empty.
            If strExcelFileTitle = "" Then
                Exit For
            End If
            drDetailsOfGoods = DtDetailsOfGoods.NewRow
            drDetailsOfGoods("CompanyID") = intCompanyID
            drDetailsOfGoods("FY") = strFY
            drDetailsOfGoods("YearDetail") = strFY
            drDetailsOfGoods("ReportType") = intNatureOfReport
            drDetailsOfGoods("ClassOfGoods") = strExcelFileTitle
            drDetailsOfGoods("NatureOfGoods") = Sheet.Cells(intRowIndex, 2).Text.ToString
            ' Goods cells are read with Value rather than Value2, so Excel hands over date and
            ' currency cells as Date and Decimal before Val parses them.
            drDetailsOfGoods("ValueOfGoodsSold") = Val(Sheet.Cells(intRowIndex, 3).Value)
            drDetailsOfGoods("QuantityOfGoodsSold") = Val(Sheet.Cells(intRowIndex, 4).Value)
            drDetailsOfGoods("ValueOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRowIndex, 5).Value)
            drDetailsOfGoods("QuantityOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRowIndex, 6).Value)
            drDetailsOfGoods("ValueOfStockOfGoods") = Val(Sheet.Cells(intRowIndex, 7).Value)
            drDetailsOfGoods("QuantityOfStockOfGoods") = Val(Sheet.Cells(intRowIndex, 8).Value)
            ' The unit of measurement is kept as the cell's displayed text, not parsed.
            drDetailsOfGoods("UnitOfMeasurementOfGoods") = Sheet.Cells(intRowIndex, 9).Text.ToString
            DtDetailsOfGoods.Rows.Add(drDetailsOfGoods)
        Next intRowIndex
        Dim sqlCmDetailsOfGoodsBuilder As New SqlClient.SqlCommandBuilder()
        ' The builder attaches to the adapter and generates the INSERT from the SelectCommand when
        ' Update meets Added rows; no transaction is involved.
        sqlCmDetailsOfGoodsBuilder = New SqlClient.SqlCommandBuilder(SqlDaDetailsOfGoods)
        SqlDaDetailsOfGoods.Update(DtDetailsOfGoods)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Previous-year goods import. It matches the current-year goods import except that YearDetail
    ''' is strPreviousYear in the delete, the select and each row, while FY stays strFY.
    ''' </summary>
    Private Sub ImportPYDetailsOfGoods()
        Dim SqlDaDetailsOfGoods As SqlDataAdapter
        Dim DsDetailsOfGoods As New DataSet
        Dim DtDetailsOfGoods As New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DetailsOfGoods] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim CmdDelDetailsOfGoods As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelDetailsOfGoods.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' Because the key includes strPreviousYear, this delete leaves the current-year goods rows
        ' for the same FY untouched.
        CmdDelDetailsOfGoods.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        CmdDelDetailsOfGoods.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfGoods] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        SqlDaDetailsOfGoods = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        SqlDaDetailsOfGoods.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlDaDetailsOfGoods.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        SqlDaDetailsOfGoods.Fill(DsDetailsOfGoods, "DetailsOfGoods")
        DtDetailsOfGoods = DsDetailsOfGoods.Tables("DetailsOfGoods")


        Dim drDetailsOfGoods As DataRow
        Dim intRowIndex As Integer
        Dim strExcelFileTitle As String
        Dim strElementName As String
        Dim strStandardLabel As String
        For intRowIndex = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(Sheet.Cells(intRowIndex, 1).Text)
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim
            End If
            strExcelFileTitle = strElementName
            If strExcelFileTitle = "" Then
                Exit For
            End If
            drDetailsOfGoods = DtDetailsOfGoods.NewRow
            drDetailsOfGoods("CompanyID") = intCompanyID
            drDetailsOfGoods("FY") = strFY
            ' Rows written here carry strPreviousYear, so a later PY import with the same FY finds
            ' and replaces them.
            drDetailsOfGoods("YearDetail") = strPreviousYear
            drDetailsOfGoods("ReportType") = intNatureOfReport
            drDetailsOfGoods("ClassOfGoods") = strExcelFileTitle
            drDetailsOfGoods("NatureOfGoods") = Sheet.Cells(intRowIndex, 2).Text.ToString
            drDetailsOfGoods("ValueOfGoodsSold") = Val(Sheet.Cells(intRowIndex, 3).Value)
            drDetailsOfGoods("QuantityOfGoodsSold") = Val(Sheet.Cells(intRowIndex, 4).Value)
            drDetailsOfGoods("ValueOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRowIndex, 5).Value)
            drDetailsOfGoods("QuantityOfGoodsPurchasedOrProduced") = Val(Sheet.Cells(intRowIndex, 6).Value)
            drDetailsOfGoods("ValueOfStockOfGoods") = Val(Sheet.Cells(intRowIndex, 7).Value)
            drDetailsOfGoods("QuantityOfStockOfGoods") = Val(Sheet.Cells(intRowIndex, 8).Value)
            drDetailsOfGoods("UnitOfMeasurementOfGoods") = Sheet.Cells(intRowIndex, 9).Text.ToString
            DtDetailsOfGoods.Rows.Add(drDetailsOfGoods)
        Next intRowIndex
        Dim sqlCmDetailsOfGoodsBuilder As New SqlClient.SqlCommandBuilder()
        sqlCmDetailsOfGoodsBuilder = New SqlClient.SqlCommandBuilder(SqlDaDetailsOfGoods)
        SqlDaDetailsOfGoods.Update(DtDetailsOfGoods)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Current-year raw material import, following the goods import path with a shorter row: mapped
    ''' class in column 1, value and quantity in columns 2 and 3, and unit text in column 4.
    ''' </summary>
    Private Sub ImportCYDetailsOfRawMaterial()
        Dim SqlDaDetailsOfRawMaterial As SqlDataAdapter
        Dim DsDetailsOfRawMaterial As New DataSet
        Dim DtDetailsOfRawMaterial As New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DetailsOfRawMaterialConsumed] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim CmdDelDetailsOfRawMaterial As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdDelDetailsOfRawMaterial.Parameters.AddWithValue("@FY", If(strFY, ""))
        CmdDelDetailsOfRawMaterial.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        CmdDelDetailsOfRawMaterial.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfRawMaterialConsumed] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        SqlDaDetailsOfRawMaterial = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        SqlDaDetailsOfRawMaterial.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlDaDetailsOfRawMaterial.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        SqlDaDetailsOfRawMaterial.Fill(DsDetailsOfRawMaterial, "DetailsOfRawMaterialConsumed")
        DtDetailsOfRawMaterial = DsDetailsOfRawMaterial.Tables("DetailsOfRawMaterialConsumed")


        Dim drDetailsOfRawMaterial As DataRow
        Dim intRowIndex As Integer
        Dim strExcelFileTitle As String
        Dim strElementName As String
        Dim strStandardLabel As String
        For intRowIndex = 4 To Sheet.Rows.Count
            strStandardLabel = Trim(Sheet.Cells(intRowIndex, 1).Text)
            ' Uses the same label-to-element lookup as the goods imports, so a label with no
            ' definition is stored as typed, after trimming.
            If dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strStandardLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strStandardLabel.Trim
            End If
            strExcelFileTitle = strElementName
            If strExcelFileTitle = "" Then
                Exit For
            End If
            drDetailsOfRawMaterial = DtDetailsOfRawMaterial.NewRow
            drDetailsOfRawMaterial("CompanyID") = intCompanyID
            drDetailsOfRawMaterial("FY") = strFY
            drDetailsOfRawMaterial("YearDetail") = strFY
            drDetailsOfRawMaterial("ReportType") = intNatureOfReport
            drDetailsOfRawMaterial("ClassOfRawMaterialsConsumed") = strExcelFileTitle
            ' Val stops at the first character that isn't part of a number, so a cell reading "12
            ' kg" stores 12.
            drDetailsOfRawMaterial("ValueOfRawMaterialsConsumed") = Val(Sheet.Cells(intRowIndex, 2).Value)
            drDetailsOfRawMaterial("QuantityOfRawMaterialsConsumed") = Val(Sheet.Cells(intRowIndex, 3).Value)
            ' The unit is taken from column 4 as displayed, so any formatting in the sheet is
            ' kept.
            drDetailsOfRawMaterial("UnitOfMeasurementOfRawMaterialsConsumed") = Sheet.Cells(intRowIndex, 4).Text.ToString
            DtDetailsOfRawMaterial.Rows.Add(drDetailsOfRawMaterial)
        Next intRowIndex
        Dim sqlCmDetailsOfRawMaterialBuilder As New SqlClient.SqlCommandBuilder()
        sqlCmDetailsOfRawMaterialBuilder = New SqlClient.SqlCommandBuilder(SqlDaDetailsOfRawMaterial)
        ' Update inserts the new rows at once, and the delete above has already taken effect, so a
        ' failure here leaves this year's raw material rows removed.
        SqlDaDetailsOfRawMaterial.Update(DtDetailsOfRawMaterial)
        ' Reached only when the delete, the loop and Update all finish without throwing.
        blnUploadStatus = True
    End Sub

End Class
