' Copies worksheet rows into three SQL Server tables for the current company, financial year and
' report type: debenture classes for the current and previous year, and share capital issued in
' the current year. Each import sub follows the same sequence on the shared connection cnDraleTix.
' It deletes the matching rows, then selects with the same filter to get an empty table with the
' right columns. It then adds one row per sheet row from row 4 down and lets a SqlCommandBuilder
' insert them. Column 1 of each row is mapped to an element name through dtLabelDefination, and
' the subs depend on Sheet, intCompanyID, strFY, intNatureOfReport and strPreviousYear being set
' beforehand.
Imports System.Data.SqlClient
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Word
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports FarPoint.Win.Spread

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form
#Region "Declaration"
#End Region
    ''' <summary>
    ''' Replaces the current-year debenture rows, where both FY and YearDetail equal strFY. Errors
    ''' are logged and swallowed, so a caller can tell a failure only because blnUploadStatus is not
    ''' set to True.
    ''' </summary>
    Private Sub ImportCYDetailsOfEveryClassOfDebunture()
        On Error GoTo Err_Handler
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim strArray1, strArray2 As String
        Dim intNoOfRows As Integer
        Dim tran As SqlClient.SqlTransaction = Nothing
        ' A new connection built from strRegConnectionString replaces the shared field only when
        ' the current one is closed or broken; otherwise the existing connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The delete runs in one transaction with the inserts. If a later step fails, the
        ' existing rows for this company, year and report type are kept.
        tran = cnDraleTix.BeginTransaction()
        StrSql = "Delete From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim SqlCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Transaction = tran
        SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If(strFY, "") turns a Nothing year into an empty string, since a parameter whose value
        ' is Nothing is sent as not supplied and the command would fail.
        SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        SqlCmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        SqlCmd.ExecuteNonQuery()
        ' After the delete this select finds no rows. It runs for the table schema, so NewRow gets
        ' every column, and the command builder derives its INSERT from this statement.
        StrSql = "Select * From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' ADO.NET refuses to run a command on a connection with a pending transaction unless that
        ' transaction is assigned to it; the same holds for the insert command below.
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        da.Fill(ds, "DetailsOfEveryClassOfDebenture")
        dt = ds.Tables("DetailsOfEveryClassOfDebenture")
        intNoOfRows = Sheet.Rows.Count
        ' Rows 1 to 3 are headings and data starts at row 4. The upper bound is the sheet's full
        ' row count, so the loop normally ends at the blank-label exit rather than here.
        For i = 4 To intNoOfRows
            strArray2 = Trim(Sheet.Cells(i, 1).Text.ToString)
            ' Maps the display label to an element name. Quotes are doubled so that a label such
            ' as Holder's becomes 'Holder''s' in the filter instead of breaking it. If several
            ' rows match, the first one wins, and an unknown label is stored as typed.
            Dim result As DataRow() = dtLabelDefination.Select("StandardLabel ='" & strArray2.Trim().Replace("'", "''") & "'")
            If result.Length > 0 Then
                strArray1 = result(0)("ElementName")
            Else
                strArray1 = strArray2.Trim()
            End If
            ' The first row whose resolved name is empty, normally a blank column-1 cell, ends the
            ' import; filled rows below such a gap are not read.
            If strArray1 = "" Then Exit For
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport
            dr("ClassOfDebenture") = strArray1
            ' Text columns take the cell's displayed text, including its formatting.
            dr("NominalValuePerDebenture") = Sheet.Cells(i, 2).Text.ToString
            ' Text with thousand separators is read whole in the current culture, so "1,000"
            ' becomes 1000. Other values go through Val, and text with no leading digits becomes 0.
            dr("NumberOfDebentures") = CellNumber(Sheet.Cells(i, 3).Value)
            dr("ValueOfDebenture") = CellNumber(Sheet.Cells(i, 4).Value)
            dr("RateOfDebenture") = CellNumber(Sheet.Cells(i, 5).Value)
            dr("NatureOfAnySecurity") = Sheet.Cells(i, 6).Text.ToString
            dr("TermsOfRedemptionOrConversion") = Sheet.Cells(i, 7).Text.ToString
            ' The redemption date is kept as displayed text, so it follows the cell's date format
            ' rather than being stored as a date type.
            dr("EarliestDateOfRedemption") = Sheet.Cells(i, 8).Text.ToString
            dr("NominalAmountOfDebenturesHeldByNomineeOrTrusteeOfCompany") = CellNumber(Sheet.Cells(i, 9).Value)
            dr("BookValueOfDebenturesHeldByNomineeOrTrusteeOfCompany") = CellNumber(Sheet.Cells(i, 10).Value)
            dt.Rows.Add(dr)
        Next i

        ' The builder reads the select's schema. GetInsertCommand is fetched explicitly so the
        ' transaction can be attached before Update runs. Each row added above is in the Added
        ' state, so Update issues one INSERT per row.
        Dim cb1 As New SqlCommandBuilder(da)
        da.InsertCommand = cb1.GetInsertCommand()
        da.InsertCommand.Transaction = tran
        da.Update(dt)
        tran.Commit()
        ' Reached only when every step succeeded, because any error jumps past this line.
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmImportFromExcel _ btnSaveShareDetails")
        ' tran is still Nothing when the failure happened before BeginTransaction, for example
        ' while opening the connection, and it is passed on as it is.
        RollbackTransaction(tran)
        ' Resume clears the error and leaves through Exit_Handler, so no exception reaches the
        ' caller.
        Resume Exit_Handler
    End Sub
    ''' <summary>
    ''' Runs the same import for the previous year. Rows keep FY = strFY but carry YearDetail =
    ''' strPreviousYear, so they sit beside the current-year rows of the same filing in the same
    ''' table. The two debenture imports leave each other's rows alone only while strPreviousYear
    ''' differs from strFY.
    ''' </summary>
    Private Sub ImportPYDetailsOfEveryClassOfDebunture()
        On Error GoTo Err_Handler
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim strArray1, strArray2 As String
        Dim intNoOfRows As Integer
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' These commands run without a transaction, so the delete takes effect as soon as it
        ' executes, before any row is read from the sheet.
        StrSql = "Delete From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim SqlCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        SqlCmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        SqlCmd.ExecuteNonQuery()
        StrSql = "Select * From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        da.Fill(ds, "DetailsOfEveryClassOfDebenture")
        dt = ds.Tables("DetailsOfEveryClassOfDebenture")
        intNoOfRows = Sheet.Rows.Count
        For i = 4 To intNoOfRows
            strArray2 = Trim(Sheet.Cells(i, 1).Text.ToString)
            Dim result As DataRow() = dtLabelDefination.Select("StandardLabel ='" & strArray2.Trim().Replace("'", "''") & "'")
            If result.Length > 0 Then
                strArray1 = result(0)("ElementName")
            Else
                strArray1 = strArray2.Trim()
            End If
            If strArray1 = "" Then Exit For
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear
            dr("ReportType") = intNatureOfReport
            dr("ClassOfDebenture") = strArray1
            dr("NominalValuePerDebenture") = Sheet.Cells(i, 2).Text.ToString
            ' Val reads leading digits with '.' as the decimal point and stops at the first other
            ' character; a cell that already holds a number is passed through as that number.
            dr("NumberOfDebentures") = Val(Sheet.Cells(i, 3).Value)
            dr("ValueOfDebenture") = Val(Sheet.Cells(i, 4).Value)
            dr("RateOfDebenture") = Val(Sheet.Cells(i, 5).Value)
            dr("NatureOfAnySecurity") = Sheet.Cells(i, 6).Text.ToString
            dr("TermsOfRedemptionOrConversion") = Sheet.Cells(i, 7).Text.ToString
            dr("EarliestDateOfRedemption") = Sheet.Cells(i, 8).Text.ToString
            dr("NominalAmountOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(Sheet.Cells(i, 9).Value)
            dr("BookValueOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(Sheet.Cells(i, 10).Value)
            dt.Rows.Add(dr)
        Next i

        ' Creating the builder attaches it to da, and that is what lets Update generate INSERT
        ' commands for the new rows.
        Dim cb1 As New SqlCommandBuilder(da)
        da.Update(dt)
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmImportFromExcel _ btnSaveShareDetails")
        Resume Exit_Handler
    End Sub
    ''' <summary>
    ''' Replaces the current-year share capital rows, one per class of share. Each row takes the
    ''' nature of share and 25 number columns from sheet columns 2 to 27, with the same delete,
    ''' select and insert sequence as the debenture imports.
    ''' </summary>
    Private Sub ImportCYDetailsOfEveryClassOfShareCapital()
        On Error GoTo Err_Handler
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim strArray1, strArray2 As String
        Dim intNoOfRows As Integer
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim SqlCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        SqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        SqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        SqlCmd.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        SqlCmd.ExecuteNonQuery()
        StrSql = "Select * From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        da.Fill(ds, "DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        dt = ds.Tables("DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        intNoOfRows = Sheet.Rows.Count
        For i = 4 To intNoOfRows
            strArray2 = Trim(Sheet.Cells(i, 1).Text.ToString)
            Dim result As DataRow() = dtLabelDefination.Select("StandardLabel ='" & strArray2.Trim().Replace("'", "''") & "'")
            If result.Length > 0 Then
                strArray1 = result(0)("ElementName")
            Else
                strArray1 = strArray2.Trim()
            End If
            If strArray1 = "" Then Exit For
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport
            dr("TypeOfShare") = strArray1
            dr("NatureOfShare") = Sheet.Cells(i, 2).Text.ToString
            ' Value2 returns the raw cell value, so date and currency cells arrive as plain
            ' doubles rather than Date or Decimal, and Val then applies its leading-digits rule.
            dr("NominalValuePerShareIssuedDuringPeriod") = Val(Sheet.Cells(i, 3).value2)
            dr("NumberOfSharesIssuedInPublicOffering") = Val(Sheet.Cells(i, 4).value2)
            dr("AmountOfPublicIssueDuringPeriod") = Val(Sheet.Cells(i, 5).value2)
            dr("NumberOfSharesIssuedAsBonusShares") = Val(Sheet.Cells(i, 6).value2)
            dr("AmountOfBonusIssueDuringPeriod") = Val(Sheet.Cells(i, 7).value2)
            dr("NumberOfSharesIssuedAsRights") = Val(Sheet.Cells(i, 8).value2)
            dr("AmountOfRightsIssueDuringPeriod") = Val(Sheet.Cells(i, 9).value2)
            dr("NumberOfSharesIssuedInPrivatePlacement") = Val(Sheet.Cells(i, 10).value2)
            dr("AmountOfPrivatePlacementIssueDuringPeriod") = Val(Sheet.Cells(i, 11).value2)
            dr("NumberOfSharesIssuedAsPreferentialAllotment") = Val(Sheet.Cells(i, 12).value2)
            dr("AmountOfPreferentialAllotmentIssueDuringPeriod") = Val(Sheet.Cells(i, 13).value2)
            dr("NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash") = Val(Sheet.Cells(i, 14).value2)
            dr("AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod") = Val(Sheet.Cells(i, 15).value2)
            dr("NumberOfSharesIssuedUnderSchemeofAmalgamation") = Val(Sheet.Cells(i, 16).value2)
            dr("AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod") = Val(Sheet.Cells(i, 17).value2)
            dr("NumberOfGlobalDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(i, 18).value2)
            dr("AmountOfGlobalDepositoryIssueDuringPeriod") = Val(Sheet.Cells(i, 19).value2)
            dr("NumberOfAmericanDepositorySharesIssuedDuringPeriod") = Val(Sheet.Cells(i, 20).value2)
            dr("AmountOfAmericanDepositoryIssueDuringPeriod") = Val(Sheet.Cells(i, 21).value2)
            dr("NumberOfOtherIssuesOfShares") = Val(Sheet.Cells(i, 22).value2)
            dr("AmountOfOtherIssuesDuringPeriod") = Val(Sheet.Cells(i, 23).value2)
            dr("NumberOfSharesArisingOutOfConversionOfSecurities") = Val(Sheet.Cells(i, 24).value2)
            dr("AmountOfIssueArisingOutOfConversionOfSecuritiesDuringPeriod") = Val(Sheet.Cells(i, 25).value2)
            dr("AggregateNumberOfSharesIssuedDuringPeriod") = Val(Sheet.Cells(i, 26).value2)
            dr("AggregateAmountOfIssuesDuringPeriod") = Val(Sheet.Cells(i, 27).value2)
            dt.Rows.Add(dr)
        Next i

        Dim cb1 As New SqlCommandBuilder(da)
        da.Update(dt)
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmAddtInfoRegToBalSht _ btnSaveShareDetails")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Turns a cell value into a Double. A string is first parsed whole with the current culture's
    ''' group and decimal separators, so "1.234,5" gives 1234.5 under a German culture. A string
    ''' that fails that parse, such as "12.5%" (percent signs are not allowed by
    ''' NumberStyles.Number), falls back to Val and yields 12.5, and so does any value that is not a
    ''' string.
    ''' </summary>
    Private Function CellNumber(ByVal value As Object) As Double
        Dim d As Double
        If TypeOf value Is String AndAlso Double.TryParse(CStr(value), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, d) Then Return d
        Return Val(value)
    End Function

End Class
