' Copies three kinds of note disclosures from the active Excel worksheet into SQL Server tables:
' related-party transactions for the previous year, subsidiary information, and investments in
' associates. Each routine follows the same path: reopen the shared connection if needed, delete
' the company's existing rows for the year, load the table's schema through a data adapter, add
' one DataRow per worksheet row until the first blank name, then let a SqlCommandBuilder insert
' them. They share form-level state: the connection, Sheet, the label lookup table, the company,
' year and report-type values, StrSql and blnUploadStatus. Sheet must already point at the
' matching worksheet before a routine is called.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math
Partial Public Class frmImportFromExcellOld
    Inherits Form

    ''' <summary>
    ''' Replaces the previous-year related-party rows for the current company, year and report type
    ''' with the rows on the sheet; the delete, the schema load and the inserts all run in one
    ''' transaction, so they commit or roll back together.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesRelatedPartyTransaction()
        ' Any runtime error jumps to L1, which logs it and rolls back instead of passing the error
        ' to the caller.
        On Error GoTo L1
        Dim dsDetailsOfRelatedParty As New DataSet
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim tRelatedParty As String
        Dim i As Int32
        Dim tran As SqlTransaction = Nothing

        ' The shared connection is reused while open; only a Closed or Broken state makes it build
        ' and open a new one from strRegConnectionString.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The transaction must start before the delete so that the delete and the later inserts
        ' can be undone as a unit.
        tran = cnDraleTix.BeginTransaction()
        ' YearDetail is matched against strPreviousYear, the same value each new row is saved
        ' with, so running the import again replaces the earlier previous-year upload instead of
        ' adding to it.
        StrSql = "Delete From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmdRelParty As New SqlCommand(StrSql, cnDraleTix, tran)
        cmdRelParty.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If() turns a Nothing year into an empty string so the parameter always carries a value.
        cmdRelParty.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdRelParty.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdRelParty.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        cmdRelParty.ExecuteNonQuery()

        ' The same filter is used as the delete, so inside this transaction the fill returns no
        ' rows; only the column schema is needed for NewRow and the command builder.
        StrSql = "Select * From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        ' The connection has an open local transaction, so every command run on it, including this
        ' select, must be given that transaction or it will not execute.
        da.SelectCommand.Transaction = tran
        da.Fill(dsDetailsOfRelatedParty, "DetailsOfRelatedParty")
        dt = dsDetailsOfRelatedParty.Tables("DetailsOfRelatedParty")

        ' Data rows start at sheet row 4. Sheet.Rows.Count covers the whole worksheet, so the loop
        ' really ends at the first row whose name cell is blank.
        For i = 4 To Sheet.Rows.Count
            tRelatedParty = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)
            ' The filter text doubles single quotes so a name such as O'Brien becomes O''Brien and
            ' stays a valid DataTable.Select expression; a name that matches a StandardLabel is
            ' stored as that row's ElementName instead.
            If dtLabelDefination.Select("StandardLabel ='" & tRelatedParty.Trim.Replace("'", "''") & "'").Length > 0 Then
                tRelatedParty = CType(dtLabelDefination.Select("StandardLabel ='" & tRelatedParty.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                tRelatedParty = tRelatedParty.Trim
            End If
            ' A blank name in column 1 marks the end of the data, and no later rows are read even
            ' if they hold values.
            If tRelatedParty = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("YearDetail") = strPreviousYear
                dr("ReportType") = intNatureOfReport
                dr("NameOfRelatedParty") = tRelatedParty
                dr("CountryOfIncorporationOrResidenceOfRelatedParty") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
                dr("PermanentAccountNumberOfRelatedParty") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString
                dr("CINOfRelatedParty") = CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString
                dr("IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence") = CType(Sheet.Cells(i, 5), Excel.Range).Text.ToString
                dr("NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence") = CType(Sheet.Cells(i, 6), Excel.Range).Text.ToString
                dr("DescriptionOfNatureOfRelatedPartyRelationship") = CType(Sheet.Cells(i, 7), Excel.Range).Text.ToString
                dr("DescriptionOfRelatedPartyTransaction") = CType(Sheet.Cells(i, 8), Excel.Range).Text.ToString
                ' Amount columns go through Val, which reads only a leading number: a text cell
                ' "12.5 Cr" gives 12.5, and text such as "NA" gives 0. Text columns keep the
                ' cell's displayed text.
                dr("AmountOfRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 9), Excel.Range).Value)
                dr("OutstandingBalancesForRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 10), Excel.Range).Value)
                dr("ExplanationOfTermsAndConditionsOfOutstandingBalancesForRelatedPartyTransaction") = CType(Sheet.Cells(i, 11), Excel.Range).Text.ToString
                dr("ExplanationOfDetailsOfGuaranteesGivenOrReceivedOfOutstandingBalancesForRelatedPartyTransaction") = CType(Sheet.Cells(i, 12), Excel.Range).Text.ToString
                dr("ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 13), Excel.Range).Value)
                dr("ExpenseRecognisedDuringPeriodForBadAndDoubtfulDebtsForRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 14), Excel.Range).Value)

                dt.Rows.Add(dr)
            End If
        Next

        ' The builder derives an INSERT from the select's schema; it is fetched explicitly here so
        ' the transaction can be attached to it.
        Dim cmdb As New SqlCommandBuilder
        cmdb = New SqlCommandBuilder(da)
        da.InsertCommand = cmdb.GetInsertCommand()
        ' Without this the insert would not run, because its connection is in a pending local
        ' transaction.
        da.InsertCommand.Transaction = tran
        ' Only the rows added above have the Added state, so Update issues one INSERT per sheet
        ' row.
        da.Update(dt)
        ' blnUploadStatus is set only after a successful commit; an error path never changes it.
        tran.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' The error text is logged under a fixed source tag, and the user is not shown a message
        ' here.
        LogError(Err.Description, "frm401000 _ btnsubmit")
        ' Rollback runs only when a transaction was started and is still live; after Commit its
        ' Connection is Nothing, so an error raised after committing does not try to roll back.
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        ' Resume clears the error state and leaves through L0, so the caller never sees the
        ' exception.
        Resume L0
    End Sub

    ''' <summary>
    ''' Replaces the current report type's subsidiary rows for the company and year with the sheet's
    ''' rows. Unlike the related-party import it uses no transaction, so the delete and each insert
    ''' commit on their own.
    ''' </summary>
    Private Sub ImportDetailsOfNotesSubsidiaryInformation()
        On Error GoTo L1

        Dim dsSubsidiaryInformation As New DataSet
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim tNameOfSubsidiary As String
        Dim i As Int32


        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' This delete filters on ReportType, so only the current report type's rows for the year
        ' are cleared, matching the report type each new row is saved with.
        StrSql = "Delete From [NoteSubsidiaryInformation] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdDetailsOfSch3 As New SqlCommand(StrSql, cnDraleTix)
        cmdDetailsOfSch3.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDetailsOfSch3.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdDetailsOfSch3.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDetailsOfSch3.ExecuteNonQuery()
        ' This select has no ReportType filter, so rows of other report types for the year are
        ' loaded too; they stay Unchanged, so Update issues no command for them and inserts only
        ' the new rows.
        StrSql = "Select * From [NoteSubsidiaryInformation] Where CompanyID = @CompanyID And FY = @FY"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.Fill(dsSubsidiaryInformation, "SubsidiaryInformation")
        dt = dsSubsidiaryInformation.Tables("SubsidiaryInformation")

        ' Subsidiary data starts one row lower than the other two sheets, at row 5.
        For i = 5 To Sheet.Rows.Count
            tNameOfSubsidiary = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & tNameOfSubsidiary.Trim.Replace("'", "''") & "'").Length > 0 Then
                tNameOfSubsidiary = CType(dtLabelDefination.Select("StandardLabel ='" & tNameOfSubsidiary.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                tNameOfSubsidiary = tNameOfSubsidiary.Trim
            End If

            ' As in the other imports, the first blank name ends the read.
            If tNameOfSubsidiary = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("ReportType") = intNatureOfReport
                dr("NameOfSubsidiary") = tNameOfSubsidiary
                ' Every subsidiary column, including dates, percentages and amounts, is stored as
                ' the cell's displayed text, so values keep whatever number format the sheet
                ' shows.
                dr("CountryOfSubsidiary") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
                dr("CINOfSubsidiaryCompany") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString
                dr("SectionSubsidiary") = CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString
                dr("SubsidiaryBalanceSheet") = CType(Sheet.Cells(i, 5), Excel.Range).Text.ToString
                dr("SRNOfFiling") = CType(Sheet.Cells(i, 6), Excel.Range).Text.ToString
                dr("ReasonIfNoFiling") = CType(Sheet.Cells(i, 7), Excel.Range).Text.ToString
                dr("WhetherFinancialYearofSubsidiaryCoincidesWithFinancialYearofHoldingCompany") = CType(Sheet.Cells(i, 8), Excel.Range).Text.ToString
                dr("StartPeriodOfSubsidiary") = CType(Sheet.Cells(i, 9), Excel.Range).Text.ToString
                dr("EndPeriodOfSubsidiary") = CType(Sheet.Cells(i, 10), Excel.Range).Text.ToString
                dr("DateOfBecomingSubsidiary") = CType(Sheet.Cells(i, 11), Excel.Range).Text.ToString
                dr("DateOfCeasingToBeSubsidiary") = CType(Sheet.Cells(i, 12), Excel.Range).Text.ToString
                dr("SharesHeldOfSubsidiary") = CType(Sheet.Cells(i, 13), Excel.Range).Text.ToString
                dr("SharesOfSubsidiary") = CType(Sheet.Cells(i, 14), Excel.Range).Text.ToString
                dr("PaidUpValueOfShares") = CType(Sheet.Cells(i, 15), Excel.Range).Text.ToString
                dr("PercentageOfShare") = CType(Sheet.Cells(i, 16), Excel.Range).Text.ToString
                dr("ProportionOfVoting") = CType(Sheet.Cells(i, 17), Excel.Range).Text.ToString
                dr("ReportingCurrency") = CType(Sheet.Cells(i, 18), Excel.Range).Text.ToString
                dr("ExchangeRate") = CType(Sheet.Cells(i, 19), Excel.Range).Text.ToString
                dr("ShareCapitalOfSubsidiary") = CType(Sheet.Cells(i, 20), Excel.Range).Text.ToString
                dr("ReservesAndSurplus") = CType(Sheet.Cells(i, 21), Excel.Range).Text.ToString
                dr("TotalAssets") = CType(Sheet.Cells(i, 22), Excel.Range).Text.ToString
                dr("TotalLiabilities") = CType(Sheet.Cells(i, 23), Excel.Range).Text.ToString
                dr("Investment") = CType(Sheet.Cells(i, 24), Excel.Range).Text.ToString
                dr("TotalIncome") = CType(Sheet.Cells(i, 25), Excel.Range).Text.ToString
                dr("ProfitBeforeTax") = CType(Sheet.Cells(i, 26), Excel.Range).Text.ToString
                dr("ProvisionForTax") = CType(Sheet.Cells(i, 27), Excel.Range).Text.ToString
                dr("ProfitAfterTax") = CType(Sheet.Cells(i, 28), Excel.Range).Text.ToString
                dr("ProposedDividend") = CType(Sheet.Cells(i, 29), Excel.Range).Text.ToString
                dr("NameOfGuaranteedParty") = CType(Sheet.Cells(i, 30), Excel.Range).Text.ToString
                dr("CINOfGuaranteedParty") = CType(Sheet.Cells(i, 31), Excel.Range).Text.ToString
                dr("AmountGuaranteed") = CType(Sheet.Cells(i, 32), Excel.Range).Text.ToString
                dr("NameOfGuaranteedPartySubsidiary") = CType(Sheet.Cells(i, 33), Excel.Range).Text.ToString
                dr("CINOfGuaranteedPartySubsidiary") = CType(Sheet.Cells(i, 34), Excel.Range).Text.ToString
                dr("AmountGuaranteedSubsidiary") = CType(Sheet.Cells(i, 35), Excel.Range).Text.ToString
                dr("AggregateAmountOfProfitLoss") = CType(Sheet.Cells(i, 36), Excel.Range).Text.ToString
                dr("AggregateAmountOfSubsidiaryCurrentYear") = CType(Sheet.Cells(i, 37), Excel.Range).Text.ToString
                dr("AggregateAmountOfSubsidiaryPreviousYear") = CType(Sheet.Cells(i, 38), Excel.Range).Text.ToString
                dr("AggregateAmountAccountedForPeriod") = CType(Sheet.Cells(i, 39), Excel.Range).Text.ToString
                dr("AggregateAmountAccountedForPrevious") = CType(Sheet.Cells(i, 40), Excel.Range).Text.ToString
                dr("DetailsOfAssetsLiabilities") = CType(Sheet.Cells(i, 41), Excel.Range).Text.ToString
                dr("DetailsOfParticipating") = CType(Sheet.Cells(i, 42), Excel.Range).Text.ToString
                dr("NatureOfRelationship") = CType(Sheet.Cells(i, 43), Excel.Range).Text.ToString
                dr("DetailsOfJointly") = CType(Sheet.Cells(i, 44), Excel.Range).Text.ToString
                dt.Rows.Add(dr)
            End If
        Next
        Dim cmdb As New SqlCommandBuilder

        ' The builder attaches itself to the adapter and supplies the INSERT command that Update
        ' needs for the added rows.
        cmdb = New SqlCommandBuilder(da)
        da.Update(dt)
        blnUploadStatus = True

L0:
        Exit Sub
L1:
        ' Errors are logged and swallowed through Resume L0, and blnUploadStatus keeps its earlier
        ' value.
        LogError(Err.Description, "frmSubsidiaryInformation _ btnSave")
        Resume L0
    End Sub

    ''' <summary>
    ''' Replaces the associate-investment rows for the current company, year and report type with
    ''' the sheet's rows. Like the subsidiary import, it runs without a transaction.
    ''' </summary>
    Private Sub ImportDetailsOfNotesInvestmentInAssociates()
        On Error GoTo L1


        Dim dsDetailsOfInvestmentAssociateJV As New DataSet
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow

        Dim strNameOfAssociateEntity As String
        Dim i As Int32

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesInvestmentInAssociates] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdD1 As New SqlCommand(StrSql, cnDraleTix)
        cmdD1.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdD1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdD1.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdD1.ExecuteNonQuery()

        ' Both the delete and this select filter on ReportType, so the filled table is empty and
        ' serves only as the schema for new rows.
        StrSql = "Select * From [NotesInvestmentInAssociates] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.Fill(dsDetailsOfInvestmentAssociateJV, "NotesInvestmentInAssociates")
        dt = dsDetailsOfInvestmentAssociateJV.Tables("NotesInvestmentInAssociates")

        ' Associate data starts at row 4, the same as the related-party sheet.
        For i = 4 To Sheet.Rows.Count
            strNameOfAssociateEntity = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & strNameOfAssociateEntity.Trim.Replace("'", "''") & "'").Length > 0 Then
                strNameOfAssociateEntity = CType(dtLabelDefination.Select("StandardLabel ='" & strNameOfAssociateEntity.Trim.Replace("'", "''") & "'")(0).Item("ElementName"), String)
            Else
                strNameOfAssociateEntity = strNameOfAssociateEntity.Trim
            End If
            If strNameOfAssociateEntity = "" Then
                Exit For
            Else
                dr = dt.NewRow()
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                ' YearDetail is set to the current year here, unlike the related-party import,
                ' which stores the previous year.
                dr("YearDetail") = strFY
                dr("ReportType") = intNatureOfReport
                dr("NameOfAssociate") = strNameOfAssociateEntity
                dr("CountryOfIncorporationOrResidenceOfAssociate") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
                dr("CINOfAssociateEntity") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString
                ' The ownership and voting proportions, and the three contingent-liability columns
                ' below, are parsed with Val, so non-numeric text is stored as 0.
                dr("ProportionOfOwnershipInterestInAssociate") = Val(CType(Sheet.Cells(i, 4), Excel.Range).Value)
                dr("ProportionOfVotingPowerInAssociate") = Val(CType(Sheet.Cells(i, 5), Excel.Range).Value)
                dr("DescriptionOfAssociate") = CType(Sheet.Cells(i, 6), Excel.Range).Text.ToString
                dr("NameOfAssociateForWhichReportingDateIsDifferent") = CType(Sheet.Cells(i, 7), Excel.Range).Text.ToString
                dr("CINOfAssociateEntityWhoseReportingDateIsDifferent") = CType(Sheet.Cells(i, 8), Excel.Range).Text.ToString
                dr("DifferencesInReportingDatesOfAssociate") = CType(Sheet.Cells(i, 9), Excel.Range).Text.ToString
                dr("DetailsOfNonAdoptionOfUniformAccountingPoliciesByAssociate") = CType(Sheet.Cells(i, 10), Excel.Range).Text.ToString
                dr("DescriptionOfDifferencesInAccountingPoliciesFollowedByAssociate") = CType(Sheet.Cells(i, 11), Excel.Range).Text.ToString
                dr("ShareOfCommitmentsOfAssociatesForWhichEntityIsContingentlyLiable") = Val(CType(Sheet.Cells(i, 12), Excel.Range).Value)
                dr("ShareOfContingentLiabilitiesIncurredJointlyWithOtherInvestors") = Val(CType(Sheet.Cells(i, 13), Excel.Range).Value)
                dr("ContingentLiabilitiesOfAssociateForWhichEntityIsSeverallyLiable") = Val(CType(Sheet.Cells(i, 14), Excel.Range).Value)
                dr("ReasonsForNotAccountingInvestmentsInAssociateUsingEquityMethod") = CType(Sheet.Cells(i, 15), Excel.Range).Text.ToString
                dt.Rows.Add(dr)
            End If
        Next
        Dim cmdb As New SqlCommandBuilder

        cmdb = New SqlCommandBuilder(da)
        ' The rows are inserted through the builder's command; every row is in the Added state
        ' because the table started empty.
        da.Update(dt)

        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' The error is logged under this routine's own source tag, then execution resumes at L0
        ' and the routine exits quietly.
        LogError(Err.Description, "frmNoteInvestmentsinAssociates.vb _ btnSave_Click")
        Resume L0
    End Sub

End Class
