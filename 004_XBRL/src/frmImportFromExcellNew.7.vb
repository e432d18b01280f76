' Loads three kinds of note tables from the active Excel worksheet into SQL Server for one
' company, financial year and report type: subsidiaries, investments in associates and investments
' in joint ventures. Each routine follows the same sequence. It makes sure the shared connection
' is open and deletes the existing rows for the company, year and report type. It then fills an
' empty DataTable with the target table's schema, adds one row per sheet row until column 1 is
' blank, and pushes the inserts through a SqlCommandBuilder. All three rely on form state set
' elsewhere: the connection, Sheet, intCompanyID, strFY, intNatureOfReport, dtLabelDefination and
' StrSql, plus the blnUploadStatus flag each one sets on success.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO
Imports System.Linq
Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This replaces the company's subsidiary rows for strFY and this report type with the rows of the active sheet.
    ''' Sheet, intCompanyID, strFY, intNatureOfReport and dtLabelDefination must be set before it is
    ''' called.
    ''' </summary>
    Private Sub ImportDetailsOfNotesSubsidiaryInformation()
        Dim cmdExcel As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtFact As New DataTable
        Dim drExcel As DataRow
        Dim intRow As Integer
        Dim strElementName As String
        Dim intMaxRow As Integer
        Dim Desc As String
        ' The connection is reopened only when Closed or Broken, and then a new one is built from
        ' strRegConnectionString rather than reopening the old object. A connection that is
        ' already open is reused as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' This delete filters on company, year and ReportType, like the associate and joint venture
        ' imports.
        StrSql = "Delete From [NoteSubsidiaryInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        ' Only FY goes in as a parameter; CompanyID and ReportType are integers joined into the
        ' text. The delete takes effect on its own before any sheet row is read, so rows removed
        ' here stay removed even if a later step throws.
        Dim SqlCmd As New SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@FY", strFY)
        SqlCmd.ExecuteNonQuery()

        ' After the delete, this query returns no rows for the same filter. It runs to give dtFact
        ' the table's columns and to give SqlCommandBuilder a select from which it derives its
        ' insert.
        StrSql = "Select * From [NoteSubsidiaryInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdExcel = New SqlDataAdapter(StrSql, cnDraleTix)
        cmdExcel.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        cmdExcel.Fill(ds, "SubsidiaryInformation")
        ' dtFact is replaced by the filled table, so the empty DataTable created at its
        ' declaration is not the one that receives rows.
        dtFact = ds.Tables("SubsidiaryInformation")

        ' The upper bound is the sheet's full row count; the blank-name check below is what
        ' normally ends the loop.
        intMaxRow = Sheet.Rows.Count

        ' Data starts at row 5, so rows 1 to 4 are treated as headings and skipped.
        For intRow = 5 To intMaxRow
            Desc = Trim(CType(Sheet.Cells(intRow, 1), Excel.Range).Text.ToString)
            ' Single quotes are doubled for the DataTable filter syntax, so a name such as O'Neil
            ' is matched as 'O''Neil'. A match replaces the sheet text with the first matching
            ' row's ElementName; with no match, the trimmed text itself becomes the name.
            If dtLabelDefination.Select("StandardLabel ='" & Desc.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & Desc.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = Desc.Trim()
            End If

            ' The first row whose column 1 is blank ends the import, so rows after a gap are never
            ' read. If row 5 is blank, nothing is inserted, yet the old rows are already deleted
            ' and success is still flagged.
            If strElementName = "" Then Exit For

            drExcel = dtFact.NewRow()
            drExcel("CompanyID") = intCompanyID
            drExcel("FY") = strFY
            drExcel("ReportType") = intNatureOfReport
            drExcel("NameOfSubsidiary") = strElementName
            ' Columns 2 to 44 map to fields strictly by position, so inserting or moving a sheet
            ' column shifts every later field. Text returns the cell as displayed, so numbers and
            ' dates are stored in the sheet's display format, not as the underlying values.
            drExcel("CountryOfSubsidiary") = CType(Sheet.Cells(intRow, 2), Excel.Range).Text.ToString
            drExcel("CINOfSubsidiaryCompany") = CType(Sheet.Cells(intRow, 3), Excel.Range).Text.ToString
            drExcel("SectionSubsidiary") = CType(Sheet.Cells(intRow, 4), Excel.Range).Text.ToString
            drExcel("SubsidiaryBalanceSheet") = CType(Sheet.Cells(intRow, 5), Excel.Range).Text.ToString
            drExcel("SRNOfFiling") = CType(Sheet.Cells(intRow, 6), Excel.Range).Text.ToString
            drExcel("ReasonIfNoFiling") = CType(Sheet.Cells(intRow, 7), Excel.Range).Text.ToString
            drExcel("WhetherFinancialYearofSubsidiaryCoincidesWithFinancialYearofHoldingCompany") = CType(Sheet.Cells(intRow, 8), Excel.Range).Text.ToString
            drExcel("StartPeriodOfSubsidiary") = CType(Sheet.Cells(intRow, 9), Excel.Range).Text.ToString
            drExcel("EndPeriodOfSubsidiary") = CType(Sheet.Cells(intRow, 10), Excel.Range).Text.ToString
            drExcel("DateOfBecomingSubsidiary") = CType(Sheet.Cells(intRow, 11), Excel.Range).Text.ToString
            drExcel("DateOfCeasingToBeSubsidiary") = CType(Sheet.Cells(intRow, 12), Excel.Range).Text.ToString
            drExcel("SharesHeldOfSubsidiary") = CType(Sheet.Cells(intRow, 13), Excel.Range).Text.ToString
            drExcel("SharesOfSubsidiary") = CType(Sheet.Cells(intRow, 14), Excel.Range).Text.ToString
            drExcel("PaidUpValueOfShares") = CType(Sheet.Cells(intRow, 15), Excel.Range).Text.ToString
            drExcel("PercentageOfShare") = CType(Sheet.Cells(intRow, 16), Excel.Range).Text.ToString
            drExcel("ProportionOfVoting") = CType(Sheet.Cells(intRow, 17), Excel.Range).Text.ToString
            drExcel("ReportingCurrency") = CType(Sheet.Cells(intRow, 18), Excel.Range).Text.ToString
            drExcel("ExchangeRate") = CType(Sheet.Cells(intRow, 19), Excel.Range).Text.ToString
            drExcel("ShareCapitalOfSubsidiary") = CType(Sheet.Cells(intRow, 20), Excel.Range).Text.ToString
            drExcel("ReservesAndSurplus") = CType(Sheet.Cells(intRow, 21), Excel.Range).Text.ToString
            drExcel("TotalAssets") = CType(Sheet.Cells(intRow, 22), Excel.Range).Text.ToString
            drExcel("TotalLiabilities") = CType(Sheet.Cells(intRow, 23), Excel.Range).Text.ToString
            drExcel("Investment") = CType(Sheet.Cells(intRow, 24), Excel.Range).Text.ToString
            drExcel("TotalIncome") = CType(Sheet.Cells(intRow, 25), Excel.Range).Text.ToString
            drExcel("ProfitBeforeTax") = CType(Sheet.Cells(intRow, 26), Excel.Range).Text.ToString
            drExcel("ProvisionForTax") = CType(Sheet.Cells(intRow, 27), Excel.Range).Text.ToString
            drExcel("ProfitAfterTax") = CType(Sheet.Cells(intRow, 28), Excel.Range).Text.ToString
            drExcel("ProposedDividend") = CType(Sheet.Cells(intRow, 29), Excel.Range).Text.ToString
            drExcel("NameOfGuaranteedParty") = CType(Sheet.Cells(intRow, 30), Excel.Range).Text.ToString
            drExcel("CINOfGuaranteedParty") = CType(Sheet.Cells(intRow, 31), Excel.Range).Text.ToString
            drExcel("AmountGuaranteed") = CType(Sheet.Cells(intRow, 32), Excel.Range).Text.ToString
            drExcel("NameOfGuaranteedPartySubsidiary") = CType(Sheet.Cells(intRow, 33), Excel.Range).Text.ToString
            drExcel("CINOfGuaranteedPartySubsidiary") = CType(Sheet.Cells(intRow, 34), Excel.Range).Text.ToString
            drExcel("AmountGuaranteedSubsidiary") = CType(Sheet.Cells(intRow, 35), Excel.Range).Text.ToString
            drExcel("AggregateAmountOfProfitLoss") = CType(Sheet.Cells(intRow, 36), Excel.Range).Text.ToString
            drExcel("AggregateAmountOfSubsidiaryCurrentYear") = CType(Sheet.Cells(intRow, 37), Excel.Range).Text.ToString
            drExcel("AggregateAmountOfSubsidiaryPreviousYear") = CType(Sheet.Cells(intRow, 38), Excel.Range).Text.ToString
            drExcel("AggregateAmountAccountedForPeriod") = CType(Sheet.Cells(intRow, 39), Excel.Range).Text.ToString
            drExcel("AggregateAmountAccountedForPrevious") = CType(Sheet.Cells(intRow, 40), Excel.Range).Text.ToString
            drExcel("DetailsOfAssetsLiabilities") = CType(Sheet.Cells(intRow, 41), Excel.Range).Text.ToString
            drExcel("DetailsOfParticipating") = CType(Sheet.Cells(intRow, 42), Excel.Range).Text.ToString
            drExcel("NatureOfRelationship") = CType(Sheet.Cells(intRow, 43), Excel.Range).Text.ToString
            drExcel("DetailsOfJointly") = CType(Sheet.Cells(intRow, 44), Excel.Range).Text.ToString

            ' Added rows are held only in memory until the Update call after the loop.
            dtFact.Rows.Add(drExcel)

        Next
        ' The builder must exist before Update so the adapter has an insert command. Every row in
        ' dtFact is in the Added state, so Update issues one insert per row.
        Dim C_Builder As New SqlCommandBuilder(cmdExcel)
        cmdExcel.Update(dtFact)
        ' This is reached only if Update returns without an exception, so a failed insert leaves
        ' the flag as it was.
        blnUploadStatus = True

    End Sub

    ''' <summary>
    ''' Repeats the delete, reload and insert sequence of the subsidiary import for associates, but
    ''' starts at row 4 and converts some columns to numbers.
    ''' </summary>
    Private Sub ImportDetailsOfNotesInvestmentInAssociates()
        Dim cmdExcel As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtFact As New DataTable
        Dim drExcel As DataRow
        Dim intRow As Integer
        Dim strElementName As String
        Dim intMaxRow As Integer
        Dim Desc As String
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [NotesInvestmentInAssociates] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim SqlCmd As New SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@FY", strFY)
        SqlCmd.ExecuteNonQuery()
        StrSql = "Select * From [NotesInvestmentInAssociates] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdExcel = New SqlDataAdapter(StrSql, cnDraleTix)
        cmdExcel.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        cmdExcel.Fill(ds, "NotesInvestmentInAssociates")
        dtFact = ds.Tables("NotesInvestmentInAssociates")
        intMaxRow = Sheet.Rows.Count

        ' Associate data starts one row earlier than the subsidiary sheet, at row 4.
        For intRow = 4 To intMaxRow
            Desc = Trim(CType(Sheet.Cells(intRow, 1), Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & Desc.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & Desc.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = Desc.Trim()
            End If

            If strElementName = "" Then Exit For

            drExcel = dtFact.NewRow()
            drExcel("CompanyID") = intCompanyID
            drExcel("FY") = strFY
            ' YearDetail receives the same strFY value as FY.
            drExcel("YearDetail") = strFY
            drExcel("ReportType") = intNatureOfReport
            drExcel("NameOfAssociate") = strElementName
            drExcel("CountryOfIncorporationOrResidenceOfAssociate") = CType(Sheet.Cells(intRow, 2), Excel.Range).Text.ToString
            drExcel("CINOfAssociateEntity") = CType(Sheet.Cells(intRow, 3), Excel.Range).Text.ToString
            ' The ownership and voting columns use Val on the cell's raw Value rather than its
            ' displayed text. Val reads the leading number, so text with no leading digits stores
            ' 0. A cell formatted to show 25.5% holds 0.255 as its Value, so 0.255 is stored.
            drExcel("ProportionOfOwnershipInterestInAssociate") = Val(CType(Sheet.Cells(intRow, 4), Excel.Range).Value)
            drExcel("ProportionOfVotingPowerInAssociate") = Val(CType(Sheet.Cells(intRow, 5), Excel.Range).Value)
            drExcel("DescriptionOfAssociate") = CType(Sheet.Cells(intRow, 6), Excel.Range).Text.ToString
            drExcel("NameOfAssociateForWhichReportingDateIsDifferent") = CType(Sheet.Cells(intRow, 7), Excel.Range).Text.ToString
            drExcel("CINOfAssociateEntityWhoseReportingDateIsDifferent") = CType(Sheet.Cells(intRow, 8), Excel.Range).Text.ToString
            drExcel("DifferencesInReportingDatesOfAssociate") = CType(Sheet.Cells(intRow, 9), Excel.Range).Text.ToString
            drExcel("DetailsOfNonAdoptionOfUniformAccountingPoliciesByAssociate") = CType(Sheet.Cells(intRow, 10), Excel.Range).Text.ToString
            drExcel("DescriptionOfDifferencesInAccountingPoliciesFollowedByAssociate") = CType(Sheet.Cells(intRow, 11), Excel.Range).Text.ToString
            ' Columns 12 to 14, the commitment and contingent liability shares, are parsed the
            ' same way as columns 4 and 5.
            drExcel("ShareOfCommitmentsOfAssociatesForWhichEntityIsContingentlyLiable") = Val(CType(Sheet.Cells(intRow, 12), Excel.Range).Value)
            drExcel("ShareOfContingentLiabilitiesIncurredJointlyWithOtherInvestors") = Val(CType(Sheet.Cells(intRow, 13), Excel.Range).Value)
            drExcel("ContingentLiabilitiesOfAssociateForWhichEntityIsSeverallyLiable") = Val(CType(Sheet.Cells(intRow, 14), Excel.Range).Value)
            ' Column 15 goes back to the displayed text.
            drExcel("ReasonsForNotAccountingInvestmentsInAssociateUsingEquityMethod") = CType(Sheet.Cells(intRow, 15), Excel.Range).Text.ToString

            dtFact.Rows.Add(drExcel)

        Next
        Dim C_Builder As New SqlCommandBuilder(cmdExcel)
        cmdExcel.Update(dtFact)
        blnUploadStatus = True

    End Sub
    ''' <summary>
    ''' Joint venture version of the same sequence. Every column, including the ownership
    ''' percentage, is stored as displayed text.
    ''' </summary>
    Private Sub ImportDetailsOfNotesInvestInJointVenture()
        Dim cmdExcel As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtFact As New DataTable
        Dim drExcel As DataRow
        Dim intRow As Integer
        Dim strElementName As String
        Dim intMaxRow As Integer
        Dim Desc As String
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Uses the same company, year and report type filter as the other two imports, and also
        ' commits before the sheet is read.
        StrSql = "Delete From [NotesInvestmentsInJointVentures] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim SqlCmd As New SqlCommand(StrSql, cnDraleTix)
        SqlCmd.Parameters.AddWithValue("@FY", strFY)
        SqlCmd.ExecuteNonQuery()

        StrSql = "Select * From [NotesInvestmentsInJointVentures] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdExcel = New SqlDataAdapter(StrSql, cnDraleTix)
        cmdExcel.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        cmdExcel.Fill(ds, "NotesInvestmentsInJointVentures")
        dtFact = ds.Tables("NotesInvestmentsInJointVentures")

        intMaxRow = Sheet.Rows.Count

        ' Joint venture data also starts at row 4.
        For intRow = 4 To intMaxRow
            Desc = Trim(CType(Sheet.Cells(intRow, 1), Excel.Range).Text.ToString)
            If dtLabelDefination.Select("StandardLabel ='" & Desc.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & Desc.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = Desc.Trim()
            End If

            ' As in the other imports, a blank name in column 1 stops the loop, and later rows are
            ' ignored.
            If strElementName = "" Then Exit For

            drExcel = dtFact.NewRow()
            drExcel("CompanyID") = intCompanyID
            drExcel("FY") = strFY
            drExcel("ReportType") = intNatureOfReport
            drExcel("NameOfJointVenturer") = strElementName

            drExcel("CountryOfIncorporation") = CType(Sheet.Cells(intRow, 2), Excel.Range).Text.ToString
            drExcel("CIN") = CType(Sheet.Cells(intRow, 3), Excel.Range).Text.ToString
            ' Unlike the associate import, the percentage is kept as text, so a cell shown as 50%
            ' stores the string "50%".
            drExcel("PercentageOfOwnership") = CType(Sheet.Cells(intRow, 4), Excel.Range).Text.ToString
            drExcel("CINOfJointVenturer") = CType(Sheet.Cells(intRow, 5), Excel.Range).Text.ToString
            drExcel("UniformAccountingPolicies") = CType(Sheet.Cells(intRow, 6), Excel.Range).Text.ToString
            drExcel("DetailsOfProportions") = CType(Sheet.Cells(intRow, 7), Excel.Range).Text.ToString
            drExcel("ContingentLiabilities") = CType(Sheet.Cells(intRow, 8), Excel.Range).Text.ToString
            drExcel("ShareOfContingent") = CType(Sheet.Cells(intRow, 9), Excel.Range).Text.ToString
            drExcel("ShareOfContingentLiabilities") = CType(Sheet.Cells(intRow, 10), Excel.Range).Text.ToString
            drExcel("ContingentLiabilitiesFor") = CType(Sheet.Cells(intRow, 11), Excel.Range).Text.ToString
            drExcel("CapitalCommitments") = CType(Sheet.Cells(intRow, 12), Excel.Range).Text.ToString
            drExcel("ShareOfCapital") = CType(Sheet.Cells(intRow, 13), Excel.Range).Text.ToString

            dtFact.Rows.Add(drExcel)

        Next
        ' Inserts go through the generated command in the same way, and blnUploadStatus is set
        ' only once Update has returned.
        Dim C_Builder As New SqlCommandBuilder(cmdExcel)
        cmdExcel.Update(dtFact)
        blnUploadStatus = True

    End Sub
End Class
