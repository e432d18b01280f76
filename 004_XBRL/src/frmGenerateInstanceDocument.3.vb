' Translates an XBRL dimension axis name into the name of the domain to pair with it, through one
' lookup function on the instance-document form. The function keeps no state and reads no fields,
' so it can be called in any order and as often as needed. An axis with a known domain gets that
' domain's name. An axis listed with an empty result and a name that is not listed at all both
' yield an empty string, so callers receive the same value in both cases.
Imports XBRL.FunctionModule
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic
Imports Newtonsoft.Json

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' Returns the domain name for one axis from a fixed Select Case table; the result is not
    ''' computed from the axis text, so each new axis needs its own Case. Most domains are the axis
    ''' name with the trailing Axis swapped for Domain, so ParticularsOfCompaniesAxis gives
    ''' ParticularsOfCompaniesDomain. Several entries drop or change words, though, so a generic
    ''' string replace would produce wrong names for them.
    ''' </summary>
    Private Function GetDomainForAxis(ByVal strAxisName As String) As String
        ' Presets the function's return value to an empty string; each branch below leaves through
        ' Return, which sets the result itself.
        GetDomainForAxis = ""

        ' In Visual Basic, a Nothing argument compares equal to an empty string, so it matches no
        ' Case here and ends in Case Else with an empty result.
        Select Case strAxisName
            'Statement1.1-Financial Position
            Case "DetailsOfBalancesWithBanksAxis"
                ' The domain keeps only the Banks part: DetailsOfBalancesWithBanksAxis maps to
                ' BanksDomain, not DetailsOfBalancesWithBanksDomain, and the foreign banks axis
                ' below follows the same shortening.
                Return "BanksDomain"
            Case "DetailsOfBalancesWithForeignBanksAxis"
                Return "ForeignBanksDomain"

                'Statement1.3-Directors and KMP
            Case "KeyManagerialPersonnelsAndDirectorsAxis"
                Return "KeyManagerialPersonnelsAndDirectorsDomain"

                'Statement2.1-Principal business 
            Case "TypesOfPrincipalProductOrServicesAxis"
                ' The returned name, PrincipalProductOrPrincipalServicesDomain, shares no prefix
                ' with the TypesOfPrincipalProductOrServices axis text, so it cannot be derived
                ' from the axis name.
                Return "PrincipalProductOrPrincipalServicesDomain"
            ' This axis and the one under the board report heading differ only by the word Or.
            ' This spelling yields an empty string, while the spelling without Or yields a full
            ' domain name, so the exact text decides the result.
            Case "AuditorsQualificationsReservationsOrAdverseRemarksInAuditorsReportAxis"
                Return ""

                'Statement-2.2 Particulars of the company
            Case "AuditorsAxis"
                Return "AuditorsDomain"

                'Statement-3.1 Board Report
            Case "DirectorsSigningFinancialStatementsAxis"
                Return "DirectorsSigningFinancialStatementsDomain"
            Case "ManagerSigningFinancialStatementsAxis"
                ' The axis says Manager but the domain says Managers; the plural is part of the
                ' returned name and must be kept.
                Return "ManagersSigningFinancialStatementsDomain"
            Case "DirectorsSigningBoardReportAxis"
                Return "DirectorsSigningBoardReportDomain"
            Case "AuditorsQualificationsReservationsAdverseRemarksInAuditorsReportAxis"
                Return "AuditorsQualificationsReservationsAdverseRemarksInAuditorsReportDomain"

                'Statement-4.1 Report as per section 204
            Case "CompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReportAxis"
                Return "CompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReportDomain"

                'Statement-5 Managerial Remunerations 
            Case "ManagerialPersonnelsRemunerationAxis"
                Return "ManagerialPersonnelsRemunerationDomain"

                'SH1
            Case "PrincipalBusinessActivitiesOfCompanyAxis"
                ' An explicit empty return gives the same result as Case Else. Giving this axis a
                ' domain only requires changing this Return.
                Return ""
            Case "ParticularsOfCompaniesAxis"
                Return "ParticularsOfCompaniesDomain"

                'SH2
            Case "ShareholdingPatternAxis"
                Return ""
            Case "PromotersAxis"
                Return "PromotersDomain"
            Case "ChangeInShareholdingAxis"
                Return ""
            Case "NameOfTop10ShareholderAxis"
                Return ""

                'SH3
            Case "DirectorsAndKeyManagerialPersonnelAxis"
                Return "DirectorsAndKeyManagerialPersonnelDomain"

                'SH4
            Case "IndebtednessAxis"
                Return ""
            Case "OffenderAxis"
                Return "OffenderDomain"

                'SH5
            Case "ContractsArrangementsTransactionsNotAtArmsLengthBasisAxis"
                Return "ContractsArrangementsTransactionsNotAtArmsLengthBasisDomain"
            Case "MaterialContractsArrangementsTransactionsAtArmsLengthBasisAxis"
                Return "MaterialContractsArrangementsTransactionsAtArmsLengthBasisDomain"

                'SH6
            Case "SignatoriesOfSecretarialAuditReportAxis"
                Return "SignatoriesOfSecretarialAuditReportDomain"

                'SH7
            Case "ShareholdingPatternOfPromotersAndPublicAxis"
                Return ""
            Case "ClassificationBasedOnNationalityOrOriginAxis"
                Return ""
            Case "ClassesOfShareCapitalAxis"
                Return ""
            Case "NameOfShareholderAxis"
                Return ""
            Case "ComponentsOfReservesAxis"
                Return ""
            Case "ClassificationBasedOnTimePeriodAxis"
                Return ""
            Case "ClassificationOfBorrowingsAxis"
                Return ""
            Case "SubclassificationOfBorrowingsAxis"
                Return ""

            ' Replaces the trailing Axis with Domain, the common pattern that the investment
            ' entries after it also follow.
            Case "DetailsOfBondsOrDebenturesAxis"
                Return "DetailsOfBondsOrDebenturesDomain"

            Case "ClassificationOfNoncurrentInvestmentsAxis"
                Return "ClassificationOfNoncurrentInvestmentsDomain"
            Case "AcquisitionAndDisposalOfInvestmentsAxis"
                Return "AcquisitionAndDisposalOfInvestmentsDomain"
            Case "ClassificationOfCurrentInvestmentsAxis"
                Return "ClassificationOfCurrentInvestmentsDomain"

            ' This run of cases all return empty strings, exactly as an unlisted axis would, up to
            ' the geographical axes.
            Case "DetailsOfProducingPropertiesAxis"
                Return ""
            Case "ClassesOfPreproducingPropertiesAxis"
                Return ""
            Case "DetailsOfPreproducingPropertiesAxis"
                Return ""
            Case "ClassificationOfLoansAndAdvancesAxis"
                Return ""
            Case "ClassificationOfAssetsBasedOnSecurityAxis"
                Return ""
            Case "ClassificationOfInventoriesAxis"
                Return ""
            Case "ClassesOfTangibleAssetsAxis"
                Return ""
            Case "SubClassesOfTangibleAssetsAxis"
                Return ""
            Case "CarryingAmountAccumulatedDepreciationAndGrossCarryingAmountAxis"
                Return ""
            Case "ClassesOfIntangibleAssetsAxis"
                Return ""
            Case "SubClassesOfIntangibleAssetsAxis"
                Return ""
            Case "CarryingAmountAccumulatedAmortizationAndImpairmentAndGrossCarryingAmountAxis"
                Return ""
            Case "MaterialIndividualIntangibleAssetsAxis"
                Return ""
            Case "DefinedBenefitPlansAxis"
                Return ""
            Case "PrimaryReportableSegmentsAxis"
                Return ""
            Case "GeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocationAxis"
                ' Both geographical axes map to shorter GeographicalAreas domains: this one by
                ' customer location, the next by location of assets. Neither keeps the Disclosure
                ' wording of its axis.
                Return "GeographicalAreasBasedOnCustomerLocationDomain"
            Case "GeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsAxis"
                Return "GeographicalAreasBasedOnLocationOfAssetsDomain"
            Case "MaturityAxis"
                Return ""
            Case "ClassesOfAssetsAxis"
                Return ""
            Case "IndividualAssetsOrCashGeneratingUnitsAxis"
                Return ""
            Case "CategoriesOfRelatedPartiesAxis"
                ' CategoriesOfRelatedPartiesAxis gives RelatedPartiesDomain. The next axis,
                ' DisclosureOfDiscontinuedOperationsAxis, gives DiscontinuingOperationsDomain,
                ' changing Discontinued to Discontinuing.
                Return "RelatedPartiesDomain"
            Case "DisclosureOfDiscontinuedOperationsAxis"
                Return "DiscontinuingOperationsDomain"
            Case "ClassesOfOtherProvisionsAxis"
                Return ""
            Case "ClassesOfContingentLiabilitiesAxis"
                Return ""
            Case "InvestmentsInAssociatesAxis"
                Return "InvestmentsInAssociatesDomain"
            Case "InterestsInSignificantJointVenturesAxis"
                Return "InterestsInSignificantJointVenturesDomain"
            Case "SubsidiariesAxis"
                Return "SubsidiariesDomain"
            Case "TypesOfEmployeeSharebasedPaymentArrangementsAxis"
                ' The TypesOf prefix is dropped, so
                ' TypesOfEmployeeSharebasedPaymentArrangementsAxis gives
                ' EmployeeSharebasedPaymentArrangementsDomain.
                Return "EmployeeSharebasedPaymentArrangementsDomain"
            Case "GroupsOfStockOptionsAxis"
                Return ""
            Case "RangesOfExercisePricesForOutstandingStockOptionsAxis"
                Return "RangesOfExercisePricesForOutstandingStockOptionsDomain"
            Case "CategoriesOfManufacturedAndTradedGoodsAxis"
                Return ""
            Case "CategoriesOfTradedGoodsAxis"
                Return ""
            Case "DetailsOfRawMaterialsSparePartsAndComponentsConsumedAxis"
                Return ""
            Case "SubclassificationOfRawMaterialsSparePartsAndComponentsConsumedAxis"
                Return ""
            ' The CategoriesOf prefix is dropped here, and also for the stock purchase scheme axis
            ' at the end of the table.
            Case "CategoriesOfEmployeeStockOptionSchemeAxis"
                Return "EmployeeStockOptionSchemeDomain"
            Case "MicroSmallMediumEnterprisesAxis"
                Return "MicroSmallMediumEnterprisesDomain"
            Case "EnterprisesPrimaryReportableSegmentsAxis"
                Return ""
            Case "EnterprisesSecondaryReportableSegmentsAxis"
                Return ""
            Case "CategoriesOfWorkInProgressAxis"
                Return ""
            Case "CategoriesOfGoodsPurchasedAxis"
                Return ""
            Case "CategoriesOfRawMaterialsConsumedAxis"
                Return ""
            Case "DefinedBenefitPlansCategoriesAxis"
                Return "DefinedBenefitPlansCategoriesDomain"
            Case "AssociatesWhichAreYetToCommenceOperationsAxis"
                Return "AssociatesWhichAreYetToCommenceOperationsDomain"
            Case "AssociatesLiquidatedOrSoldDuringYearAxis"
                Return "AssociatesLiquidatedOrSoldDuringYearDomain"
            Case "JointVenturesWhichAreYetToCommenceOperationsAxis"
                Return "JointVenturesWhichAreYetToCommenceOperationsDomain"
            Case "JointVenturesLiquidatedOrSoldDuringYearAxis"
                Return "JointVenturesLiquidatedOrSoldDuringYearDomain"
            Case "EntitiesConsolidatedAxis"
                Return "EntitiesConsolidatedDomain"
            Case "SubsidiariesWhichAreYetToCommenceOperationsAxis"
                Return "SubsidiariesWhichAreYetToCommenceOperationsDomain"
            Case "SubsidiariesLiquidatedOrSoldDuringYearAxis"
                Return "SubsidiariesLiquidatedOrSoldDuringYearDomain"
            Case "ClassificationOfCSRSpendingAxis"
                Return "ClassificationOfCSRSpendingDomain"
            Case "AmalgamationsAxis"
                Return "AmalgamationsDomain"
            Case "CategoriesOfEmployeeStockPurchaseSchemeAxis"
                Return "EmployeeStockPurchaseSchemeDomain"
            ' Any axis not named above, including an empty name, yields an empty string, which
            ' callers cannot tell apart from the explicitly empty cases.
            Case Else
                Return ""
        End Select

    End Function

#End Region


End Class
