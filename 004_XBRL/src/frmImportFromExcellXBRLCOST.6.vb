Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    Private Sub ImportPYDetailsOfNotesRelatedPartyTransaction()
        On Error GoTo L1

        Dim sqlAdp As SqlDataAdapter
        Dim dsXBRL As New DataSet
        Dim dtXBRL As New DataTable
        ' A Broken connection cannot be reopened, so it is replaced with a new one. An already
        ' open connection is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()    ' Open Database Connection
        End If

        ' The delete runs before the select, so Fill returns an empty table that carries only the
        ' column schema. Update then only inserts, replacing this company's previous-year rows for
        ' the report type.
        StrSql = "Delete From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim trn As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdDelete As New SqlCommand(StrSql, cnDraleTix, trn)
        cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDelete.Parameters.AddWithValue("@FY", strFY)
        cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDelete.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        cmdDelete.ExecuteNonQuery()

        ' The select must use the same filter as the delete so that the filled table holds no rows
        ' the delete missed.
        StrSql = "Select * From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        sqlAdp = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        sqlAdp.SelectCommand.Transaction = trn
        sqlAdp.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        sqlAdp.Fill(dsXBRL, "DetailsOfRelatedParty")
        dtXBRL = dsXBRL.Tables("DetailsOfRelatedParty")

        With Sheet
            Dim row As DataRow
            Dim LLoop1 As Integer
            Dim strElementValue As String
            Dim strLabel As String

            ' Data starts below three header rows. Rows.Count is the full sheet height, so the
            ' blank-label Exit For is what actually ends the import. A blank row in the middle
            ' drops every row after it.
            For LLoop1 = 4 To .Rows.Count
                ' Text is the cell as Excel displays it, so number formats apply. A column too
                ' narrow for its value reads as "####".
                strLabel = Trim(CType(.Cells(LLoop1, 1), Excel.Range).Text.ToString)
                ' Column A is matched against StandardLabel. On a match, the ElementName is
                ' stored; otherwise the label text itself is stored. With duplicate labels, the
                ' first match wins. Quotes are doubled for the Select filter, e.g. O'Neil becomes
                ' 'O''Neil'.
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strElementValue = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
                Else
                    strElementValue = strLabel.Trim
                End If

                ' Only an empty label stops the loop, because an unmatched label falls back to its
                ' own text.
                If strElementValue = "" Then
                    Exit For
                End If

                row = dtXBRL.NewRow()


                row("CompanyID") = intCompanyID                 ' Company ID
                row("FY") = strFY
                ' Must match strPreviousYear used in the delete, or the next import will not clear
                ' these rows.
                row("YearDetail") = strPreviousYear
                row("ReportType") = intNatureOfReport
                row("NameOfRelatedParty") = strElementValue
                row("CountryOfIncorporationOrResidenceOfRelatedParty") = CType(.Cells(LLoop1, 2), Excel.Range).Text.ToString
                row("PermanentAccountNumberOfRelatedParty") = CType(.Cells(LLoop1, 3), Excel.Range).Text.ToString
                row("CINOfRelatedParty") = CType(.Cells(LLoop1, 4), Excel.Range).Text.ToString
                row("IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence") = CType(.Cells(LLoop1, 5), Excel.Range).Text.ToString
                row("NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence") = CType(.Cells(LLoop1, 6), Excel.Range).Text.ToString
                row("DescriptionOfNatureOfRelatedPartyRelationship") = CType(.Cells(LLoop1, 7), Excel.Range).Text.ToString
                row("DescriptionOfRelatedPartyTransaction") = CType(.Cells(LLoop1, 8), Excel.Range).Text.ToString
                ' Val turns blank or non-numeric text into 0 and stops at the first character it
                ' cannot read. A text cell "1,234" therefore yields 1.
                row("AmountOfRelatedPartyTransaction") = Val(CType(.Cells(LLoop1, 9), Excel.Range).Value)
                row("OutstandingBalancesForRelatedPartyTransaction") = Val(CType(.Cells(LLoop1, 10), Excel.Range).Value)
                row("ExplanationOfTermsAndConditionsOfOutstandingBalancesForRelatedPartyTransaction") = CType(.Cells(LLoop1, 11), Excel.Range).Text.ToString
                row("ExplanationOfDetailsOfGuaranteesGivenOrReceivedOfOutstandingBalancesForRelatedPartyTransaction") = CType(.Cells(LLoop1, 12), Excel.Range).Text.ToString
                row("ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction") = Val(CType(.Cells(LLoop1, 13), Excel.Range).Value)
                row("ExpenseRecognisedDuringPeriodForBadAndDoubtfulDebtsForRelatedPartyTransaction") = Val(CType(.Cells(LLoop1, 14), Excel.Range).Value)
                dtXBRL.Rows.Add(row)

            Next
        End With

        Dim objCommandBuilder As New SqlCommandBuilder
        ' The builder must be attached to the adapter before Update so that it can generate the
        ' INSERT from the select's columns.
        objCommandBuilder = New SqlCommandBuilder(sqlAdp)
        objCommandBuilder.GetInsertCommand().Transaction = trn
        sqlAdp.Update(dtXBRL)
        trn.Commit()
        ' Set when the whole import succeeds; the handler sets it False, so an earlier True does
        ' not hide a later failure.
        blnUploadStatus = True
L0:
        Exit Sub
' When any step fails, the delete and the inserts are rolled back together. The handler logs, marks
' the import failed and exits.
L1:
        Call LogError(Err.Description, "frm401000 _ btnsubmit")
        RollbackTransaction(trn)
        blnUploadStatus = False
        Resume L0
    End Sub
    Private Sub ImportDetailsOfNotesSubsidiaryInformation()

        On Error GoTo L1
        Dim sqlAdp As SqlDataAdapter
        Dim dsXBRL As New DataSet
        Dim dtXBRL As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()    ' Open Database Connection
        End If

        ' Like the other two imports, this clears only the current ReportType's rows for the
        ' company and year, the ones the new rows replace.
        StrSql = "Delete From [NoteSubsidiaryInformation] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim trn As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdDelete As New SqlCommand(StrSql, cnDraleTix, trn)
        cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDelete.Parameters.AddWithValue("@FY", strFY)
        cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDelete.ExecuteNonQuery()

        ' Same filter as the delete above, so the filled table starts empty.
        StrSql = "Select * From [NoteSubsidiaryInformation] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        sqlAdp = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        sqlAdp.SelectCommand.Transaction = trn
        sqlAdp.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlAdp.Fill(dsXBRL, "SubsidiaryInformation")
        dtXBRL = dsXBRL.Tables("SubsidiaryInformation")

        With Sheet
            Dim row As DataRow
            Dim LLoop1 As Integer
            Dim strElementValue As String
            Dim strLabel As String

            ' Data starts below four header rows. Rows.Count is the full sheet height, so the
            ' first blank label in column A ends the import.
            For LLoop1 = 5 To .Rows.Count
                strLabel = Trim(CType(.Cells(LLoop1, 1), Excel.Range).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strElementValue = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
                Else
                    strElementValue = strLabel.Trim
                End If

                If strElementValue = "" Then
                    Exit For
                End If

                row = dtXBRL.NewRow()


                row("CompanyID") = intCompanyID                 ' Company ID
                row("FY") = strFY
                row("ReportType") = intNatureOfReport
                row("NameOfSubsidiary") = strElementValue
                ' Every column here, amounts and dates included, is stored as the displayed text,
                ' so a figure formatted as "1,234.50" keeps its comma.
                row("CountryOfSubsidiary") = CType(.Cells(LLoop1, 2), Excel.Range).Text.ToString
                row("CINOfSubsidiaryCompany") = CType(.Cells(LLoop1, 3), Excel.Range).Text.ToString
                row("SectionSubsidiary") = CType(.Cells(LLoop1, 4), Excel.Range).Text.ToString
                row("SubsidiaryBalanceSheet") = CType(.Cells(LLoop1, 5), Excel.Range).Text.ToString
                row("SRNOfFiling") = CType(.Cells(LLoop1, 6), Excel.Range).Text.ToString
                row("ReasonIfNoFiling") = CType(.Cells(LLoop1, 7), Excel.Range).Text.ToString
                row("WhetherFinancialYearofSubsidiaryCoincidesWithFinancialYearofHoldingCompany") = CType(.Cells(LLoop1, 8), Excel.Range).Text.ToString
                row("StartPeriodOfSubsidiary") = CType(.Cells(LLoop1, 9), Excel.Range).Text.ToString
                row("EndPeriodOfSubsidiary") = CType(.Cells(LLoop1, 10), Excel.Range).Text.ToString
                row("DateOfBecomingSubsidiary") = CType(.Cells(LLoop1, 11), Excel.Range).Text.ToString
                row("DateOfCeasingToBeSubsidiary") = CType(.Cells(LLoop1, 12), Excel.Range).Text.ToString
                row("SharesHeldOfSubsidiary") = CType(.Cells(LLoop1, 13), Excel.Range).Text.ToString
                row("SharesOfSubsidiary") = CType(.Cells(LLoop1, 14), Excel.Range).Text.ToString
                row("PaidUpValueOfShares") = CType(.Cells(LLoop1, 15), Excel.Range).Text.ToString
                row("PercentageOfShare") = CType(.Cells(LLoop1, 16), Excel.Range).Text.ToString
                row("ProportionOfVoting") = CType(.Cells(LLoop1, 17), Excel.Range).Text.ToString
                row("ReportingCurrency") = CType(.Cells(LLoop1, 18), Excel.Range).Text.ToString
                row("ExchangeRate") = CType(.Cells(LLoop1, 19), Excel.Range).Text.ToString
                row("ShareCapitalOfSubsidiary") = CType(.Cells(LLoop1, 20), Excel.Range).Text.ToString
                row("ReservesAndSurplus") = CType(.Cells(LLoop1, 21), Excel.Range).Text.ToString
                row("TotalAssets") = CType(.Cells(LLoop1, 22), Excel.Range).Text.ToString
                row("TotalLiabilities") = CType(.Cells(LLoop1, 23), Excel.Range).Text.ToString
                row("Investment") = CType(.Cells(LLoop1, 24), Excel.Range).Text.ToString
                row("TotalIncome") = CType(.Cells(LLoop1, 25), Excel.Range).Text.ToString
                row("ProfitBeforeTax") = CType(.Cells(LLoop1, 26), Excel.Range).Text.ToString
                row("ProvisionForTax") = CType(.Cells(LLoop1, 27), Excel.Range).Text.ToString
                row("ProfitAfterTax") = CType(.Cells(LLoop1, 28), Excel.Range).Text.ToString
                row("ProposedDividend") = CType(.Cells(LLoop1, 29), Excel.Range).Text.ToString
                row("NameOfGuaranteedParty") = CType(.Cells(LLoop1, 30), Excel.Range).Text.ToString
                row("CINOfGuaranteedParty") = CType(.Cells(LLoop1, 31), Excel.Range).Text.ToString
                row("AmountGuaranteed") = CType(.Cells(LLoop1, 32), Excel.Range).Text.ToString
                row("NameOfGuaranteedPartySubsidiary") = CType(.Cells(LLoop1, 33), Excel.Range).Text.ToString
                row("CINOfGuaranteedPartySubsidiary") = CType(.Cells(LLoop1, 34), Excel.Range).Text.ToString
                row("AmountGuaranteedSubsidiary") = CType(.Cells(LLoop1, 35), Excel.Range).Text.ToString
                row("AggregateAmountOfProfitLoss") = CType(.Cells(LLoop1, 36), Excel.Range).Text.ToString
                row("AggregateAmountOfSubsidiaryCurrentYear") = CType(.Cells(LLoop1, 37), Excel.Range).Text.ToString
                row("AggregateAmountOfSubsidiaryPreviousYear") = CType(.Cells(LLoop1, 38), Excel.Range).Text.ToString
                row("AggregateAmountAccountedForPeriod") = CType(.Cells(LLoop1, 39), Excel.Range).Text.ToString
                row("AggregateAmountAccountedForPrevious") = CType(.Cells(LLoop1, 40), Excel.Range).Text.ToString
                row("DetailsOfAssetsLiabilities") = CType(.Cells(LLoop1, 41), Excel.Range).Text.ToString
                row("DetailsOfParticipating") = CType(.Cells(LLoop1, 42), Excel.Range).Text.ToString
                row("NatureOfRelationship") = CType(.Cells(LLoop1, 43), Excel.Range).Text.ToString
                row("DetailsOfJointly") = CType(.Cells(LLoop1, 44), Excel.Range).Text.ToString
                dtXBRL.Rows.Add(row)

            Next
        End With

        Dim objCommandBuilder As New SqlCommandBuilder
        objCommandBuilder = New SqlCommandBuilder(sqlAdp)
        objCommandBuilder.GetInsertCommand().Transaction = trn
        sqlAdp.Update(dtXBRL)
        trn.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmSubsidiaryInformation _ btnSave")
        RollbackTransaction(trn)
        blnUploadStatus = False
        Resume L0
    End Sub
    Private Sub ImportDetailsOfNotesInvestmentInAssociates()

        On Error GoTo L1

        Dim sqlAdp As SqlDataAdapter
        Dim dsXBRL As New DataSet
        Dim dtXBRL As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()    ' Open Database Connection
        End If

        StrSql = "Delete From [NotesInvestmentInAssociates] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        Dim trn As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdDelete As New SqlCommand(StrSql, cnDraleTix, trn)
        cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDelete.Parameters.AddWithValue("@FY", strFY)
        cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDelete.ExecuteNonQuery()

        ' Same filter as the delete above, so the filled table starts empty.
        StrSql = "Select * From [NotesInvestmentInAssociates] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        sqlAdp = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        sqlAdp.SelectCommand.Transaction = trn
        sqlAdp.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        sqlAdp.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlAdp.Fill(dsXBRL, "NotesInvestmentInAssociates")
        dtXBRL = dsXBRL.Tables("NotesInvestmentInAssociates")

        With Sheet
            Dim row As DataRow
            Dim LLoop1 As Integer
            Dim strElementValue As String
            Dim strLabel As String

            ' Data starts below three header rows. The first blank label in column A ends the
            ' import.
            For LLoop1 = 4 To .Rows.Count
                strLabel = Trim(CType(.Cells(LLoop1, 1), Excel.Range).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strElementValue = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim.Replace("'", "''") & "'")(0)("ElementName")
                Else
                    strElementValue = strLabel.Trim
                End If

                If strElementValue = "" Then
                    Exit For
                End If

                row = dtXBRL.NewRow()


                row("CompanyID") = intCompanyID                 ' Company ID
                row("FY") = strFY
                ' YearDetail is written as the current year, but the delete above does not filter
                ' on it. All rows for the company, year and report type are replaced.
                row("YearDetail") = strFY
                row("ReportType") = intNatureOfReport
                row("NameOfAssociate") = strElementValue
                row("CountryOfIncorporationOrResidenceOfAssociate") = CType(.Cells(LLoop1, 2), Excel.Range).Text.ToString
                row("CINOfAssociateEntity") = CType(.Cells(LLoop1, 3), Excel.Range).Text.ToString
                ' Val gives 0 for a blank cell. A percentage typed as text "45%" yields 45, while
                ' a percent-formatted numeric cell yields its stored fraction, e.g. 0.45.
                row("ProportionOfOwnershipInterestInAssociate") = Val(CType(.Cells(LLoop1, 4), Excel.Range).Value)
                row("ProportionOfVotingPowerInAssociate") = Val(CType(.Cells(LLoop1, 5), Excel.Range).Value)
                row("DescriptionOfAssociate") = CType(.Cells(LLoop1, 6), Excel.Range).Text.ToString
                row("NameOfAssociateForWhichReportingDateIsDifferent") = CType(.Cells(LLoop1, 7), Excel.Range).Text.ToString
                row("CINOfAssociateEntityWhoseReportingDateIsDifferent") = CType(.Cells(LLoop1, 8), Excel.Range).Text.ToString
                row("DifferencesInReportingDatesOfAssociate") = CType(.Cells(LLoop1, 9), Excel.Range).Text.ToString
                row("DetailsOfNonAdoptionOfUniformAccountingPoliciesByAssociate") = CType(.Cells(LLoop1, 10), Excel.Range).Text.ToString
                row("DescriptionOfDifferencesInAccountingPoliciesFollowedByAssociate") = CType(.Cells(LLoop1, 11), Excel.Range).Text.ToString
                row("ShareOfCommitmentsOfAssociatesForWhichEntityIsContingentlyLiable") = Val(CType(.Cells(LLoop1, 12), Excel.Range).Value)
                row("ShareOfContingentLiabilitiesIncurredJointlyWithOtherInvestors") = Val(CType(.Cells(LLoop1, 13), Excel.Range).Value)
                row("ContingentLiabilitiesOfAssociateForWhichEntityIsSeverallyLiable") = Val(CType(.Cells(LLoop1, 14), Excel.Range).Value)
                row("ReasonsForNotAccountingInvestmentsInAssociateUsingEquityMethod") = CType(.Cells(LLoop1, 15), Excel.Range).Text.ToString
                dtXBRL.Rows.Add(row)

            Next
        End With

        Dim objCommandBuilder As New SqlCommandBuilder
        objCommandBuilder = New SqlCommandBuilder(sqlAdp)
        objCommandBuilder.GetInsertCommand().Transaction = trn
        sqlAdp.Update(dtXBRL)
        trn.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmNoteInvestmentsinAssociates.vb _ btnSave_Click")
        RollbackTransaction(trn)
        blnUploadStatus = False
        Resume L0
    End Sub
End Class
