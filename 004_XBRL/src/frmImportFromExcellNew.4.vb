' Loads rows from the worksheet in the form's Sheet field into three SQL Server tables: debenture
' details for the current year, debenture details for the previous year, and share-capital issue
' details for the current year. Each method reuses or reopens the shared connection cnDraleTix and
' deletes the rows for one key of CompanyID, FY, ReportType and YearDetail. It then fills an empty
' DataTable with that key to get the table's columns and adds one row per worksheet line from row
' 4 down. A SqlCommandBuilder turns those added rows into inserts, and blnUploadStatus is set once
' saving returns. The shared fields Sheet, dtLabelDefination, intCompanyID, strFY,
' strPreviousYear, intNatureOfReport and strRegConnectionString must be set before any of these
' methods runs.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmImportFromExcellNew
Inherits System.Windows.Forms.Form

#Region "Function for Debinture Calculation"



    ''' <summary>
    ''' Replaces the current-year debenture rows, where both FY and YearDetail are strFY, with the
    ''' worksheet contents. It is the only method here whose delete and insert share one
    ''' transaction, so an exception leaves the table as it was and is passed on to the caller.
    ''' </summary>
    Private Sub ImportCYDetailsOfEveryClassOfDebunture()

        Dim daCYDetailsOfEveryClassOfDebunture As SqlDataAdapter
        Dim dsCYDetailsOfEveryClassOfDebunture As New DataSet
        Dim tbCYDetailsOfEveryClassOfDebunture As New DataTable

        Dim drCYDetailsOfEveryClassOfDebunture As DataRow
        Dim filename As String = ""


        ' An Open connection is reused as is, while a Closed or Broken one is replaced by a new
        ' connection built from strRegConnectionString. Later code assumes the connection is Open,
        ' because BeginTransaction and ExecuteNonQuery both need it.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Dim trnCYDebunture As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' The delete runs before any cell is read, and one transaction joins it to the later
        ' insert. If reading or saving the sheet throws, the transaction is rolled back and the
        ' old rows stay.
        StrSql = "Delete From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdCYDeleteDebunture As SqlCommand = New SqlCommand(StrSql, cnDraleTix, trnCYDebunture)
        cmdCYDeleteDebunture.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdCYDeleteDebunture.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdCYDeleteDebunture.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdCYDeleteDebunture.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmdCYDeleteDebunture.ExecuteNonQuery()

        ' The same key was just deleted in this transaction, so Fill returns no rows. It is called
        ' only to give the DataTable the table's column schema, so the NewRow calls below have
        ' every named column.
        StrSql = "Select * From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        daCYDetailsOfEveryClassOfDebunture = New SqlDataAdapter(StrSql, cnDraleTix)
        daCYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daCYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daCYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daCYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        ' While a local transaction is pending on the connection, SqlClient refuses commands that
        ' are not enlisted in it, so the select must carry trnCYDebunture or Fill would throw.
        daCYDetailsOfEveryClassOfDebunture.SelectCommand.Transaction = trnCYDebunture
        daCYDetailsOfEveryClassOfDebunture.Fill(dsCYDetailsOfEveryClassOfDebunture, "DetailsOfEveryClassOfDebenture")
        tbCYDetailsOfEveryClassOfDebunture = dsCYDetailsOfEveryClassOfDebunture.Tables("DetailsOfEveryClassOfDebenture")

        Dim intRowCount As Integer

        ' Rows 1 to 3 are never read. In practice the loop stops at the first row whose label
        ' resolves to an empty string, not at Sheet.Rows.Count.
        For intRowCount = 4 To Sheet.Rows.Count
            Dim strParticulars As String = Trim(CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString())
            ' Single quotes are doubled because the label is placed inside a DataTable.Select
            ' string literal. For example, Series 'A' becomes StandardLabel ='Series ''A''', which
            ' matches the text exactly.
            Dim filterExpressionRows As String = "StandardLabel ='" + strParticulars.Trim().Replace("'", "''") + "'"
            Dim filterValSumRows() As DataRow
            ' When a StandardLabel matches, the first match's ElementName is stored as the class
            ' name, and otherwise the trimmed cell text is kept as is. A blank cell or an empty
            ' ElementName both give an empty filename.
            If dtLabelDefination.Select(filterExpressionRows).Length > 0 Then
                filterValSumRows = dtLabelDefination.Select(filterExpressionRows)
                filename = filterValSumRows(0).Item("ElementName")
            Else
                filename = strParticulars.Trim()
            End If
            ' An empty filename ends the import for the whole sheet, so any rows after the first
            ' blank label are ignored even if they hold data.
            If filename = "" Then
                Exit For
            End If
            drCYDetailsOfEveryClassOfDebunture = tbCYDetailsOfEveryClassOfDebunture.NewRow
            drCYDetailsOfEveryClassOfDebunture("CompanyID") = intCompanyID
            drCYDetailsOfEveryClassOfDebunture("FY") = strFY
            drCYDetailsOfEveryClassOfDebunture("YearDetail") = strFY
            drCYDetailsOfEveryClassOfDebunture("ReportType") = intNatureOfReport
            drCYDetailsOfEveryClassOfDebunture("ClassOfDebenture") = filename
            ' Text gives the cell as Excel displays it, with its number format applied, so this
            ' column is stored as a formatted string and not as a number.
            drCYDetailsOfEveryClassOfDebunture("NominalValuePerDebenture") = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString()
            ' Val reads only the leading numeric part of its input, so a text cell holding 12.5%
            ' gives 12.5, one holding 1,000 gives 1 because the comma stops the scan, and
            ' non-numeric text gives 0.
            drCYDetailsOfEveryClassOfDebunture("NumberOfDebentures") = Val(CType(Sheet.Cells(intRowCount, 3), Excel.Range).Value)
            drCYDetailsOfEveryClassOfDebunture("ValueOfDebenture") = Val(CType(Sheet.Cells(intRowCount, 4), Excel.Range).Value)
            drCYDetailsOfEveryClassOfDebunture("RateOfDebenture") = Val(CType(Sheet.Cells(intRowCount, 5), Excel.Range).Value)
            drCYDetailsOfEveryClassOfDebunture("NatureOfAnySecurity") = CType(Sheet.Cells(intRowCount, 6), Excel.Range).Text.ToString()
            drCYDetailsOfEveryClassOfDebunture("TermsOfRedemptionOrConversion") = CType(Sheet.Cells(intRowCount, 7), Excel.Range).Text.ToString()
            ' A date here is stored as its displayed text, so the stored value follows the cell's
            ' date format and not an underlying date value.
            drCYDetailsOfEveryClassOfDebunture("EarliestDateOfRedemption") = CType(Sheet.Cells(intRowCount, 8), Excel.Range).Text.ToString()
            drCYDetailsOfEveryClassOfDebunture("NominalAmountOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(Sheet.Cells(intRowCount, 9), Excel.Range).Value)
            drCYDetailsOfEveryClassOfDebunture("BookValueOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(Sheet.Cells(intRowCount, 10), Excel.Range).Value)

            tbCYDetailsOfEveryClassOfDebunture.Rows.Add(drCYDetailsOfEveryClassOfDebunture)

        Next

        ' The builder derives an INSERT from the Select * command. Every row in the table is in
        ' the Added state, so Update issues only inserts, one for each worksheet row read.
        Dim cmdCYDebunture As New SqlCommandBuilder
        cmdCYDebunture = New SqlCommandBuilder(daCYDetailsOfEveryClassOfDebunture)
        daCYDetailsOfEveryClassOfDebunture.Update(tbCYDetailsOfEveryClassOfDebunture)
        trnCYDebunture.Commit()
        Catch
            ' Rollback restores the rows deleted at the start of this method. Throw then passes
            ' the original exception up, and blnUploadStatus is left unchanged.
            trnCYDebunture.Rollback()
            Throw
        End Try

        ' This line is reached only after Commit succeeds, because any exception leaves the method
        ' before it.
        blnUploadStatus = True

    End Sub

    ''' <summary>
    ''' Same worksheet layout and column mapping as the current-year debenture import. FY stays
    ''' strFY while YearDetail is strPreviousYear, so previous-year figures are stored under the
    ''' current filing year's key.
    ''' </summary>
    Private Sub ImportPYDetailsOfEveryClassOfDebunture()

        Dim daPYDetailsOfEveryClassOfDebunture As SqlDataAdapter
        Dim dsPYDetailsOfEveryClassOfDebunture As New DataSet
        Dim tbPYDetailsOfEveryClassOfDebunture As New DataTable

        Dim drPYDetailsOfEveryClassOfDebunture As DataRow
        Dim filename As String = ""

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' This delete is not in a transaction and commits at once. An exception later in the
        ' method, such as a bad cell value or a failed insert, therefore leaves no rows for this
        ' key.
        StrSql = "Delete From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdPYDeleteDebunture As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
        cmdPYDeleteDebunture.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdPYDeleteDebunture.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdPYDeleteDebunture.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Only YearDetail differs from the current-year key, so this delete and the current-year
        ' delete never remove each other's rows.
        cmdPYDeleteDebunture.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmdPYDeleteDebunture.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfEveryClassOfDebenture] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        daPYDetailsOfEveryClassOfDebunture = New SqlDataAdapter(StrSql, cnDraleTix)
        daPYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daPYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daPYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daPYDetailsOfEveryClassOfDebunture.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        ' No transaction is open, so this select runs on the bare connection. It returns no rows
        ' because the delete above has already committed, and it serves only to load the schema.
        daPYDetailsOfEveryClassOfDebunture.Fill(dsPYDetailsOfEveryClassOfDebunture, "DetailsOfEveryClassOfDebenture")
        tbPYDetailsOfEveryClassOfDebunture = dsPYDetailsOfEveryClassOfDebunture.Tables("DetailsOfEveryClassOfDebenture")

        Dim intRowCount As Integer

        For intRowCount = 4 To Sheet.Rows.Count
            Dim strParticulars As String = Trim(CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString())
            Dim filterExpressionRows As String = "StandardLabel ='" + strParticulars.Trim().Replace("'", "''") + "'"
            Dim filterValSumRows() As DataRow
            If dtLabelDefination.Select(filterExpressionRows).Length > 0 Then
                filterValSumRows = dtLabelDefination.Select(filterExpressionRows)
                filename = filterValSumRows(0).Item("ElementName")
            Else
                filename = strParticulars.Trim()
            End If
            If filename = "" Then
                Exit For
            End If

            drPYDetailsOfEveryClassOfDebunture = tbPYDetailsOfEveryClassOfDebunture.NewRow
            drPYDetailsOfEveryClassOfDebunture("CompanyID") = intCompanyID
            drPYDetailsOfEveryClassOfDebunture("FY") = strFY
            ' strPreviousYear is assigned directly, while the SQL parameters use
            ' If(strPreviousYear, "").
            drPYDetailsOfEveryClassOfDebunture("YearDetail") = strPreviousYear
            drPYDetailsOfEveryClassOfDebunture("ReportType") = intNatureOfReport
            drPYDetailsOfEveryClassOfDebunture("ClassOfDebenture") = filename
            drPYDetailsOfEveryClassOfDebunture("NominalValuePerDebenture") = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString()
            drPYDetailsOfEveryClassOfDebunture("NumberOfDebentures") = Val(CType(Sheet.Cells(intRowCount, 3), Excel.Range).Value)
            drPYDetailsOfEveryClassOfDebunture("ValueOfDebenture") = Val(CType(Sheet.Cells(intRowCount, 4), Excel.Range).Value)
            drPYDetailsOfEveryClassOfDebunture("RateOfDebenture") = Val(CType(Sheet.Cells(intRowCount, 5), Excel.Range).Value)
            drPYDetailsOfEveryClassOfDebunture("NatureOfAnySecurity") = CType(Sheet.Cells(intRowCount, 6), Excel.Range).Text.ToString()
            drPYDetailsOfEveryClassOfDebunture("TermsOfRedemptionOrConversion") = CType(Sheet.Cells(intRowCount, 7), Excel.Range).Text.ToString()
            drPYDetailsOfEveryClassOfDebunture("EarliestDateOfRedemption") = CType(Sheet.Cells(intRowCount, 8), Excel.Range).Text.ToString()
            drPYDetailsOfEveryClassOfDebunture("NominalAmountOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(Sheet.Cells(intRowCount, 9), Excel.Range).Value)
            drPYDetailsOfEveryClassOfDebunture("BookValueOfDebenturesHeldByNomineeOrTrusteeOfCompany") = Val(CType(Sheet.Cells(intRowCount, 10), Excel.Range).Value)

            tbPYDetailsOfEveryClassOfDebunture.Rows.Add(drPYDetailsOfEveryClassOfDebunture)
        Next

        Dim cmdPYDebunture As New SqlCommandBuilder
        cmdPYDebunture = New SqlCommandBuilder(daPYDetailsOfEveryClassOfDebunture)
        ' Each row is inserted as it is sent, with no surrounding transaction, so a failure
        ' partway through keeps the rows already inserted.
        daPYDetailsOfEveryClassOfDebunture.Update(tbPYDetailsOfEveryClassOfDebunture)

        ' Set only when Update returns. An exception from the delete, the sheet reads or the save
        ' skips this line.
        blnUploadStatus = True

    End Sub

#End Region

#Region "Function For ShareCapital Calculation"

    ''' <summary>
    ''' Replaces the current-year rows in DetailsOfEveryClassOfShareCapitalAddBalanceSheet from the
    ''' worksheet. Column A gives TypeOfShare through the same label lookup and stop-on-blank rule
    ''' as the debenture imports, column B gives NatureOfShare, and columns 3 to 27 give numeric
    ''' fields.
    ''' </summary>
    Private Sub ImportCYDetailsOfEveryClassOfShareCapital()

        Dim daCYDetailsOfEveryClassOfShareCapital As SqlDataAdapter
        Dim dsCYDetailsOfEveryClassOfShareCapital As New DataSet
        Dim tbCYDetailsOfEveryClassOfShareCapital As New DataTable
        Dim drCYDetailsOfEveryClassOfShareCapital As DataRow

        Dim filename As String = ""

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        ' As with previous-year debentures, the delete commits before any row is read. A failure later in the
        ' method leaves no rows for this key.
        StrSql = "Delete From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdCYDeleteClassOfShareCapital As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
        cmdCYDeleteClassOfShareCapital.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdCYDeleteClassOfShareCapital.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdCYDeleteClassOfShareCapital.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdCYDeleteClassOfShareCapital.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmdCYDeleteClassOfShareCapital.ExecuteNonQuery()

        ' The key uses strFY for both FY and YearDetail, matching the delete above, so the Fill
        ' gets the table's columns and no rows.
        StrSql = "Select * From [DetailsOfEveryClassOfShareCapitalAddBalanceSheet] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        daCYDetailsOfEveryClassOfShareCapital = New SqlDataAdapter(StrSql, cnDraleTix)
        daCYDetailsOfEveryClassOfShareCapital.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daCYDetailsOfEveryClassOfShareCapital.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daCYDetailsOfEveryClassOfShareCapital.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daCYDetailsOfEveryClassOfShareCapital.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        daCYDetailsOfEveryClassOfShareCapital.Fill(dsCYDetailsOfEveryClassOfShareCapital, "DetailsOfEveryClassOfShareCapitalAddBalanceSheet")
        tbCYDetailsOfEveryClassOfShareCapital = dsCYDetailsOfEveryClassOfShareCapital.Tables("DetailsOfEveryClassOfShareCapitalAddBalanceSheet")

        Dim intRowCount As Integer

        For intRowCount = 4 To Sheet.Rows.Count

            Dim strParticulars As String = Trim(CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString())
            Dim filterExpressionRows As String = "StandardLabel ='" + strParticulars.Trim().Replace("'", "''") + "'"
            Dim filterValSumRows() As DataRow
            If dtLabelDefination.Select(filterExpressionRows).Length > 0 Then
                filterValSumRows = dtLabelDefination.Select(filterExpressionRows)
                filename = filterValSumRows(0).Item("ElementName")
            Else
                filename = strParticulars.Trim()
            End If
            If filename = "" Then
                Exit For
            End If

            drCYDetailsOfEveryClassOfShareCapital = tbCYDetailsOfEveryClassOfShareCapital.NewRow
            drCYDetailsOfEveryClassOfShareCapital("CompanyID") = intCompanyID
            drCYDetailsOfEveryClassOfShareCapital("FY") = strFY
            drCYDetailsOfEveryClassOfShareCapital("YearDetail") = strFY
            drCYDetailsOfEveryClassOfShareCapital("ReportType") = intNatureOfReport
            drCYDetailsOfEveryClassOfShareCapital("TypeOfShare") = filename
            drCYDetailsOfEveryClassOfShareCapital("NatureOfShare") = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString()
            ' Unlike the debenture imports, these numeric cells are read through Value2, which
            ' returns currency and date cells as plain doubles, before Val reduces them to a
            ' number.
            drCYDetailsOfEveryClassOfShareCapital("NominalValuePerShareIssuedDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 3), Excel.Range).Value2)

            ' From here the columns come in pairs: a share count in an even column and the
            ' matching amount in the next odd column, for example 4 and 5 for a public offering,
            ' up to 24 and 25 for conversions.
            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesIssuedInPublicOffering") = Val(CType(Sheet.Cells(intRowCount, 4), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfPublicIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 5), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesIssuedAsBonusShares") = Val(CType(Sheet.Cells(intRowCount, 6), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfBonusIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 7), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesIssuedAsRights") = Val(CType(Sheet.Cells(intRowCount, 8), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfRightsIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 9), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesIssuedInPrivatePlacement") = Val(CType(Sheet.Cells(intRowCount, 10), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfPrivatePlacementIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 11), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesIssuedAsPreferentialAllotment") = Val(CType(Sheet.Cells(intRowCount, 12), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfPreferentialAllotmentIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 13), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash") = Val(CType(Sheet.Cells(intRowCount, 14), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 15), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesIssuedUnderSchemeofAmalgamation") = Val(CType(Sheet.Cells(intRowCount, 16), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 17), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfGlobalDepositorySharesIssuedDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 18), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfGlobalDepositoryIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 19), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfAmericanDepositorySharesIssuedDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 20), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfAmericanDepositoryIssueDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 21), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfOtherIssuesOfShares") = Val(CType(Sheet.Cells(intRowCount, 22), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfOtherIssuesDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 23), Excel.Range).Value2)

            drCYDetailsOfEveryClassOfShareCapital("NumberOfSharesArisingOutOfConversionOfSecurities") = Val(CType(Sheet.Cells(intRowCount, 24), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AmountOfIssueArisingOutOfConversionOfSecuritiesDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 25), Excel.Range).Value2)

            ' The aggregate count and amount come straight from columns 26 and 27. They are not
            ' computed from the pairs above, so they match the sheet even if the sheet's own
            ' totals differ.
            drCYDetailsOfEveryClassOfShareCapital("AggregateNumberOfSharesIssuedDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 26), Excel.Range).Value2)
            drCYDetailsOfEveryClassOfShareCapital("AggregateAmountOfIssuesDuringPeriod") = Val(CType(Sheet.Cells(intRowCount, 27), Excel.Range).Value2)

            tbCYDetailsOfEveryClassOfShareCapital.Rows.Add(drCYDetailsOfEveryClassOfShareCapital)

        Next

        Dim cmdCYClassOfShareCapital As New SqlCommandBuilder
        cmdCYClassOfShareCapital = New SqlCommandBuilder(daCYDetailsOfEveryClassOfShareCapital)
        ' As with the previous-year debentures, the inserts run without a transaction, and the
        ' delete above has already committed.
        daCYDetailsOfEveryClassOfShareCapital.Update(tbCYDetailsOfEveryClassOfShareCapital)

        ' Reached only if the delete, every cell read and the Update all completed without
        ' throwing.
        blnUploadStatus = True

    End Sub

#End Region

End Class
