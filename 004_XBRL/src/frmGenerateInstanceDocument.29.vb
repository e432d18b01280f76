' Rebuilds derived rows in two note tables for the company, financial year and report type held in
' the shared DRALETIX module, using its connection cnDraleTix. Each step writes its SQL into
' DRALETIX.StrSql, wraps it in a new SqlCommand and binds the year as @FY, while the company ID
' and report type are joined into the text as integers. Both routines delete their earlier output
' before inserting, so rerunning them for the same company and year does not pile up duplicates.
' Errors never reach the caller: each routine logs the description through LogError and returns,
' and any statements that already ran stay in place.
Imports System.Data.SqlClient
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the loans-and-advances summary table with four groups of totals taken from the detail
    ''' table. Each group has one row per YearDetail and classification pair and a fixed MemberName.
    ''' The delete must run first, because the inserts only add rows.
    ''' </summary>
    Private Sub PrepareLoansAndAdvanceSummaryTable()
        ' From here on, a failure in any statement jumps to Err_Renamed and skips the statements
        ' after it. A failure after the delete leaves the summary partly rebuilt until the next
        ' successful run.
        On Error GoTo Err_Renamed
        Dim cmdNotes As New SqlCommand
        ' Clears only the current company, year and report type, so summaries for other companies
        ' or years survive. Without this delete, each run would add a second copy of every total.
        DRALETIX.StrSql = "Delete From [NotesSubclassificationFY12-LoansAndAdvancesFY12Summary] " & _
                        " Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY =@FY And ReportType=" & DRALETIX.intNatureOfReport.ToString
        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' A Nothing year is bound as an empty string, which then matches only rows whose FY is ''.
        ' Every later command repeats this binding because each one is a new SqlCommand with no
        ' parameters.
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdNotes.ExecuteNonQuery()
        ' AdvanceTaxMember totals the five advance-tax detail members. Isnull(col,'') turns NULL
        ' into an empty string, and SQL Server converts '' to float 0, so missing amounts add
        ' nothing. Text that is not numeric makes the conversion fail and sends control to the
        ' error handler. Example: for one YearDetail and classification pair,
        ' AdvanceIncomeTaxPaidMember with gross '100', TaxDeductedAtSourceMember with '50' and
        ' OtherAdvanceTaxesMember with NULL give one AdvanceTaxMember row whose
        ' LoansAndAdvancesGross is 150.
        DRALETIX.StrSql = "Insert Into [NotesSubclassificationFY12-LoansAndAdvancesFY12Summary](CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember, ClassificationOfAssetsBasedOnSecurityMember,LoansAndAdvancesGross,AllowanceForBadAndDoubtfulLoansAndAdvances,LoansAndAdvances,LoansAndAdvancesDueByDirectors,LoansAndAdvancesDueByOtherOfficers,LoansAndAdvancesDueByOthers,LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector, MemberName) " & _
        "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, " & _
        "Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, " & _
         "Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'AdvanceTaxMember' as " & _
         " MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
         "Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY =@FY And ReportType=" & DRALETIX.intNatureOfReport.ToString & " And MemberName IN('AdvanceIncomeTaxPaidMember','AdvanceSalesTaxVATPaidMember','TaxDeductedAtSourceMember','AdvanceFringeBenefitTaxPaidMember','OtherAdvanceTaxesMember') " & _
         " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"
        ' A new command is built because the text in StrSql has changed. ExecuteNonQuery needs
        ' cnDraleTix to be open already, and nothing in this method opens it.
        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdNotes.ExecuteNonQuery()
        ' LoansAndAdvancesToRelatedPartiesMember totals the four members for subsidiaries,
        ' associates, directors and other related parties. It uses the same grouping and the same
        ' rule that NULL counts as zero.
        DRALETIX.StrSql = "Insert Into [NotesSubclassificationFY12-LoansAndAdvancesFY12Summary](CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember, ClassificationOfAssetsBasedOnSecurityMember,LoansAndAdvancesGross,AllowanceForBadAndDoubtfulLoansAndAdvances,LoansAndAdvances,LoansAndAdvancesDueByDirectors,LoansAndAdvancesDueByOtherOfficers,LoansAndAdvancesDueByOthers,LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector, MemberName) " & _
        "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, " & _
        "Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, " & _
         "Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'LoansAndAdvancesToRelatedPartiesMember' as " & _
         " MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
         "Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY =@FY And ReportType=" & DRALETIX.intNatureOfReport.ToString & " And MemberName IN('LoansAdvancesGivenSubsidiariesMember','LoansAdvancesGivenAssociatesMember','LoansAdvancesGivenDirectorsMember','LoansAdvancesGivenOtherRelatedPartiesMember') " & _
         " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"
        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdNotes.ExecuteNonQuery()
        ' OtherLoansAndAdvancesMember totals a wider list that also contains the five advance-tax
        ' members. Those amounts are therefore counted here as well as in the AdvanceTaxMember
        ' rows, and editing one list does not change the other.
        DRALETIX.StrSql = "Insert Into [NotesSubclassificationFY12-LoansAndAdvancesFY12Summary](CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember, ClassificationOfAssetsBasedOnSecurityMember,LoansAndAdvancesGross,AllowanceForBadAndDoubtfulLoansAndAdvances,LoansAndAdvances,LoansAndAdvancesDueByDirectors,LoansAndAdvancesDueByOtherOfficers,LoansAndAdvancesDueByOthers,LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector, MemberName) " & _
        "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, " & _
        "Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, " & _
         "Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'OtherLoansAndAdvancesMember' as " & _
         " MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
         "Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY =@FY And ReportType=" & DRALETIX.intNatureOfReport.ToString & " And MemberName IN('PrepaidExpensesMember','AdvanceIncomeTaxPaidMember','AdvanceSalesTaxVATPaidMember','TaxDeductedAtSourceMember','AdvanceFringeBenefitTaxPaidMember','OtherAdvanceTaxesMember','MATCreditEntitlementMember','CenvatReceivableMember','VATReceivableMember','ServiceTaxReceivableMember','OtherTaxesReceivableMember','ExportIncentivesReceivablesMember','InterestIncomeAccruedButNotDueMember','IntercorporateDepositsMember','DepositsWithStatutoryAuthoritiesMember','OtherDepositAssetsMember','NotesReceivableMember','ClaimsRecoverableMember','ShareApplicationMoneyGivenMember','OtherLoansAndAdvancesOthersMember') " & _
         " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"

        ' Rows in this group whose classification columns are NULL or empty still form their own
        ' group and summary row, just as in the two inserts above.
        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdNotes.ExecuteNonQuery()

        ' LoansAndAdvancesMember totals every detail row, whatever its MemberName, as long as both
        ' classification columns are filled. Rows with a NULL or empty time-period or security
        ' classification are left out of this total, although the three inserts above keep them
        ' under a NULL or empty classification.
        DRALETIX.StrSql = "Insert Into [NotesSubclassificationFY12-LoansAndAdvancesFY12Summary](CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember, ClassificationOfAssetsBasedOnSecurityMember,LoansAndAdvancesGross,AllowanceForBadAndDoubtfulLoansAndAdvances,LoansAndAdvances,LoansAndAdvancesDueByDirectors,LoansAndAdvancesDueByOtherOfficers,LoansAndAdvancesDueByOthers,LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector, MemberName) " & _
        "Select CompanyID,FY,YearDetail,ReportType,ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesGross,''))) as LoansAndAdvancesGross, " & _
        "Sum(Convert(float,Isnull(AllowanceForBadAndDoubtfulLoansAndAdvances,''))) as AllowanceForBadAndDoubtfulLoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvances,''))) as LoansAndAdvances, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectors,''))) as LoansAndAdvancesDueByDirectors, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOtherOfficers,''))) as LoansAndAdvancesDueByOtherOfficers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByOthers,''))) as LoansAndAdvancesDueByOthers, " & _
        "Sum(Convert(float,Isnull(LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers,''))) as LoansAndAdvancesDueByDirectorsOtherOfficersOrOthers, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner,''))) as LoansAndAdvancesDueByFirmsInWhichAnyDirectorIsPartner, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsDirector, " & _
         " Sum(Convert(float,Isnull(LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember,''))) as LoansAndAdvancesDueByPrivateCompaniesInWhichAnyDirectorIsMember, " & _
         "Sum(Convert(float,Isnull(LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,''))) as LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector,'LoansAndAdvancesMember' as " & _
         " MemberName From [NotesSubclassificationFY12-LoansAndAdvancesFY12] " & _
         "Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY =@FY And Isnull(ClassificationBasedOnTimePeriodMember,'') <>'' And Isnull(ClassificationOfAssetsBasedOnSecurityMember,'') <>'' " & _
         " And ReportType=" & DRALETIX.intNatureOfReport.ToString & " Group By CompanyID,FY,YearDetail,ReportType, ClassificationBasedOnTimePeriodMember,ClassificationOfAssetsBasedOnSecurityMember"

        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        ' This is the last write. The four inserts run as separate statements with no transaction
        ' in this method, so each completed insert stays even if a later one fails.
        cmdNotes.ExecuteNonQuery()
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ' LogError receives Err.Description together with the form and routine name. Resume
        ' Exit_Renamed clears the error and returns normally, so the caller cannot tell that the
        ' summary was not fully built.
        Call LogError(Err.Description, "frmGenerateInstanceDocument-PrepareLoansAndAdvanceSummaryTable")
        Resume Exit_Renamed
    End Sub

    ''' <summary>
    ''' For OtherIntangibleAssetsMember, adds copies of its additional-information rows tagged with
    ''' SubMember 'OtherIntangibleAssetsMember'. It reads from and writes to the same table.
    ''' </summary>
    Private Sub InsertAddInfoToIntangibleAsset()
        On Error GoTo Err_Renamed
        Dim cmdNotes As New SqlCommand
        ' Removes copies made by an earlier run, and must come before the insert. Each copy has
        ' CompanyTotalIntangibleAssetsMember 'OtherIntangibleAssetsMember' and a non-empty useful
        ' life, so without this delete the insert would copy the copies again and the set would
        ' double on each run. Any row already carrying this SubMember is removed as well, not only
        ' earlier copies.
        DRALETIX.StrSql = "Delete From [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets] " & _
                        "Where CompanyID= " & DRALETIX.intCompanyID.ToString & " And FY=@FY And ReportType=" & _
                        DRALETIX.intNatureOfReport.ToString & " And CompanyTotalIntangibleAssetsMember='OtherIntangibleAssetsMember' And SubMember ='OtherIntangibleAssetsMember'"
        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdNotes.ExecuteNonQuery()

        ' Each source row keeps its MemberName, YearDetail and disclosure values, and only
        ' SubMember is replaced. Rows whose useful life is empty or NULL are skipped, since the <>
        ' '' test is not true for NULL. Example: three source rows, two with a useful life of '5
        ' years' and one empty, yield two new rows.
        DRALETIX.StrSql = "Insert Into [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets] " & _
                        "(CompanyID, FY,YearDetail, ReportType,  CompanyTotalIntangibleAssetsMember,SubMember, MemberName,UsefulLivesOrAmortizationRatesIntangibleAssets,DescriptionOfAmortizationMethodUsed ,AmountOfReductionOrIncreaseToIntangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock,  DateOfSuchReductionOrIncreaseToIntangibleAssetsExplanatoryTextBlock, DescriptionOfReasonsForPresumptionOfUsefulLifeOfIntangibleAssetsForMoreThan10Years, DescriptionOfFactorsThatPlayedSignificantRoleInDeterminingUsefulLifeOfMoreThan10Years, CarryingAmountOfIntangibleAssetsRestrictionsOnTitle,DescriptionOfExistenceOfRestrictionsOnTitleIntangibleAssets, CarryingAmountOfIntangibleAssetsPledgedAsSecurity, ContractualCommitmentsForAcquisitionOfIntangibleAssets) " & _
                        "Select CompanyID, FY,YearDetail, ReportType,  'OtherIntangibleAssetsMember','OtherIntangibleAssetsMember', MemberName,UsefulLivesOrAmortizationRatesIntangibleAssets,DescriptionOfAmortizationMethodUsed ,AmountOfReductionOrIncreaseToIntangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock,  DateOfSuchReductionOrIncreaseToIntangibleAssetsExplanatoryTextBlock, DescriptionOfReasonsForPresumptionOfUsefulLifeOfIntangibleAssetsForMoreThan10Years, DescriptionOfFactorsThatPlayedSignificantRoleInDeterminingUsefulLifeOfMoreThan10Years, CarryingAmountOfIntangibleAssetsRestrictionsOnTitle,DescriptionOfExistenceOfRestrictionsOnTitleIntangibleAssets, CarryingAmountOfIntangibleAssetsPledgedAsSecurity, ContractualCommitmentsForAcquisitionOfIntangibleAssets From  [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets]  Where CompanyID= " & DRALETIX.intCompanyID.ToString & " And FY=@FY And ReportType=" & DRALETIX.intNatureOfReport.ToString & " And CompanyTotalIntangibleAssetsMember='OtherIntangibleAssetsMember' " & _
                        " And UsefulLivesOrAmortizationRatesIntangibleAssets <> ''"

        ' The delete and insert run as separate commands with no transaction in this method. A
        ' failed insert therefore leaves the earlier copies removed and no new ones added.
        cmdNotes = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdNotes.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdNotes.ExecuteNonQuery()
Exit_Renamed:
        Exit Sub
Err_Renamed:
        ' Logs the failure under this routine's name and returns without raising the error to the
        ' caller.
        Call LogError(Err.Description, "frmGenerateInstanceDocument-InsertAddInfoToIntangibleAsset")
        Resume Exit_Renamed
    End Sub

End Class
