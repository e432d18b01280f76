' Decides whether a given element name belongs to a fixed, hard-coded set, returning True for
' members and False otherwise. The set covers accumulated amortisation, depreciation and
' impairment names per asset class, Gross and Net names per asset class with the GrossBlock and
' NetBlock totals, and a list of reserve and profit-and-loss names. The single function keeps no
' state and touches neither the database nor JSON, so callers can invoke it in any order and any
' number of times. Adding a name to the set means adding one more Case line above Case Else.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO.File

Partial Module DRALETIX


    ''' <summary>
    ''' Maps a name to membership with a single Select Case: each listed string falls into a Case
    ''' that returns True, and anything not listed reaches Case Else and returns False. Matching is
    ''' on the whole string, so a name that merely begins with a listed one does not match. In
    ''' Visual Basic a Nothing argument compares like an empty string, and no Case is empty, so both
    ''' Nothing and "" return False rather than throwing.
    ''' </summary>
    Function GetOpeningClosingElement(ByVal strElementName As String) As Boolean

        ' The file sets no Option Compare, so these comparisons follow the project-level setting,
        ' which is Binary unless changed. Under Binary, the letter case of the argument must agree
        ' exactly with the literal: "netblock" returns False while "NetBlock" returns True.
        Select Case strElementName
            ' Each Case lists exactly one name and every matching branch returns the same True.
            ' Entries could therefore be merged into comma-separated Case lists, or reordered,
            ' without changing any result.
            Case "AccumulatedAmortisationAcquiredGoodwill"
                Return True
            Case "AccumulatedAmortisationCommercialContractualRights"
                Return True
            Case "AccumulatedAmortisationComputerSoftware"
                Return True
            Case "AccumulatedAmortisationDevelopmentCost"
                Return True
            Case "AccumulatedAmortisationKnowhow"
                Return True
            ' This spelling uses a lowercase h in Leasehold, while the impairment and gross/net
            ' land names further down use LeaseHold with a capital H. Under binary comparison each
            ' family matches only its own spelling, so AccumulatedAmortisationLeaseHoldLand
            ' returns False.
            Case "AccumulatedAmortisationLeaseholdLand"
                Return True
            Case "AccumulatedAmortisationLicenses"
                Return True
            Case "AccumulatedAmortisationOtherIntangibleAssets"
                Return True
            Case "AccumulatedAmortisationPatentsTrademarksDesign"
                Return True

                'Block
            Case "AccumulatedDepreciationAircraftsHelicopters"
                Return True
            ' For assets on financial lease, the accumulated name combines depreciation and
            ' amortisation into one entry, whereas the impairment family below uses
            ' AccumulatedImpairmentAssetsFinancialLease.
            ' AccumulatedDepreciationAssetsFinancialLease, without Amortisation, is not listed and
            ' returns False.
            Case "AccumulatedDepreciationAmortisationAssetsFinancialLease"
                Return True
            ' AccumulatedDepreciationAmortisation and
            ' AccumulatedDepreciationAmortisationImpairment are separate entries. Because matching
            ' is whole-string, listing the shorter name does not make the longer one match, so
            ' each has to appear on its own.
            Case "AccumulatedDepreciationAmortisation"
                Return True
            Case "AccumulatedDepreciationAmortisationImpairment"
                Return True
            Case "AccumulatedDepreciationBooksPeriodicals"
                Return True
            Case "AccumulatedDepreciationBridgesRoadsPortsCulverts"
                Return True
            Case "AccumulatedDepreciationBuildingImprovements"
                Return True
            Case "AccumulatedDepreciationComputerEquipments"
                Return True
            Case "AccumulatedDepreciationFactoryBuilding"
                Return True
            Case "AccumulatedDepreciationFactoryEquipments"
                Return True
            Case "AccumulatedDepreciationFurnitureFixtures"
                Return True
            Case "AccumulatedDepreciationLandImprovements"
                Return True
            Case "AccumulatedDepreciationLeaseholdBuilding"
                Return True
            Case "AccumulatedDepreciationLeaseholdEquipments"
                Return True
            Case "AccumulatedDepreciationLeaseholdImprovements"
                Return True
            Case "AccumulatedDepreciationLeaseholdOtherAssets"
                Return True
            Case "AccumulatedDepreciationLeaseholdPlantMachinery"
                Return True
            Case "AccumulatedDepreciationLeaseholdVehicles"
                Return True
            Case "AccumulatedDepreciationMinesQuarries"
                Return True
            Case "AccumulatedDepreciationMotorVehicles"
                Return True
            Case "AccumulatedDepreciationOfficeBuilding"
                Return True
            Case "AccumulatedDepreciationOfficeEquipments"
                Return True
            Case "AccumulatedDepreciationOtherBuilding"
                Return True
            Case "AccumulatedDepreciationOtherEquipments"
                Return True
            Case "AccumulatedDepreciationOtherFixedAssets"
                Return True
            Case "AccumulatedDepreciationPlantations"
                Return True
            Case "AccumulatedDepreciationPlantMachinery"
                Return True
            Case "AccumulatedDepreciationRailwaySidings"
                Return True
            Case "AccumulatedDepreciationResidentialBuilding"
                Return True
            Case "AccumulatedDepreciationShipsVessels"
                Return True

                'Block
            Case "AccumulatedImpairmentAcquiredGoodwill"
                Return True
            Case "AccumulatedImpairmentAircraftsHelicopters"
                Return True
            Case "AccumulatedImpairmentAssetsFinancialLease"
                Return True
            Case "AccumulatedImpairmentBooksPeriodicals"
                Return True
            Case "AccumulatedImpairmentBridgesRoadsPortsCulverts"
                Return True
            Case "AccumulatedImpairmentBuildingImprovements"
                Return True
            ' AccumulatedImpairment with no asset suffix sits among the per-class impairment
            ' names. Select Case stops at the first Case whose value equals the argument, so its
            ' position within the list has no effect on the result.
            Case "AccumulatedImpairment"
                Return True
            Case "AccumulatedImpairmentCommercialContractualRights"
                Return True
            Case "AccumulatedImpairmentComputerEquipments"
                Return True
            Case "AccumulatedImpairmentComputerSoftware"
                Return True
            Case "AccumulatedImpairmentDevelopmentCost"
                Return True
            Case "AccumulatedImpairmentFactoryBuilding"
                Return True
            Case "AccumulatedImpairmentFactoryEquipments"
                Return True
            ' Freehold land appears in the impairment family and in the Gross/Net family but not
            ' among accumulated depreciation or amortisation, so
            ' AccumulatedDepreciationFreeHoldLand returns False. Livestock follows the same
            ' pattern. Membership in one family says nothing about another, and each name must be
            ' checked against the literal list.
            Case "AccumulatedImpairmentFreeHoldLand"
                Return True
            Case "AccumulatedImpairmentFurnitureFixtures"
                Return True
            Case "AccumulatedImpairmentKnowhow"
                Return True
            Case "AccumulatedImpairmentLandImprovements"
                Return True
            Case "AccumulatedImpairmentLeaseholdBuilding"
                Return True
            Case "AccumulatedImpairmentLeaseholdEquipments"
                Return True
            Case "AccumulatedImpairmentLeaseholdImprovements"
                Return True
            Case "AccumulatedImpairmentLeaseHoldLand"
                Return True
            Case "AccumulatedImpairmentLeaseholdOtherAssets"
                Return True
            Case "AccumulatedImpairmentLeaseholdPlantMachinery"
                Return True
            Case "AccumulatedImpairmentLeaseholdVehicles"
                Return True
            Case "AccumulatedImpairmentLicenses"
                Return True
            Case "AccumulatedImpairmentLivestock"
                Return True
            Case "AccumulatedImpairmentMinesQuarries"
                Return True
            Case "AccumulatedImpairmentMotorVehicles"
                Return True
            Case "AccumulatedImpairmentOfficeBuilding"
                Return True
            Case "AccumulatedImpairmentOfficeEquipments"
                Return True
            Case "AccumulatedImpairmentOtherBuilding"
                Return True
            Case "AccumulatedImpairmentOtherEquipments"
                Return True
            Case "AccumulatedImpairmentOtherFixedAssets"
                Return True
            Case "AccumulatedImpairmentOtherIntangibleAssets"
                Return True
            Case "AccumulatedImpairmentPatentsTrademarksDesign"
                Return True
            Case "AccumulatedImpairmentPlantations"
                Return True
            Case "AccumulatedImpairmentPlantMachinery"
                Return True
            Case "AccumulatedImpairmentRailwaySidings"
                Return True
            Case "AccumulatedImpairmentResidentialBuilding"
                Return True
            Case "AccumulatedImpairmentShipsVessels"
                Return True

                'Block
            Case "AcquiredGoodwillGross"
                ' Gross and Net names come in pairs per asset class: AcquiredGoodwillGross and
                ' AcquiredGoodwillNet both return True. A class name without either suffix, such
                ' as AcquiredGoodwill, reaches Case Else and returns False.
                Return True
            Case "AcquiredGoodwillNet"
                Return True
            Case "AircraftsHelicoptersGross"
                Return True
            Case "AircraftsHelicoptersNet"
                Return True
            Case "AssetsFinancialLeaseGross"
                Return True
            Case "AssetsFinancialLeaseNet"
                Return True
            Case "BooksPeriodicalsGross"
                Return True
            Case "BooksPeriodicalsNet"
                Return True
            Case "BridgesRoadsPortsCulvertsGross"
                Return True
            Case "BridgesRoadsPortsCulvertsNet"
                Return True
            Case "BuildingImprovementsGross"
                Return True
            Case "BuildingImprovementsNet"
                Return True
            Case "CommercialContractualRightsGross"
                Return True
            Case "CommercialContractualRightsNet"
                Return True
            Case "ComputerEquipmentsGross"
                Return True
            Case "ComputerEquipmentsNet"
                Return True
            Case "ComputerSoftwareGross"
                Return True
            Case "ComputerSoftwareNet"
                Return True
            Case "DevelopmentCostGross"
                Return True
            Case "DevelopmentCostNet"
                Return True
            Case "FactoryBuildingGross"
                Return True
            Case "FactoryBuildingNet"
                Return True
            Case "FactoryEquipmentsGross"
                Return True
            Case "FactoryEquipmentsNet"
                Return True
            Case "FreeHoldLandGross"
                Return True
            Case "FreeHoldLandNet"
                Return True
            Case "FurnitureFixturesGross"
                Return True
            Case "FurnitureFixturesNet"
                Return True
            ' GrossBlock and NetBlock are the unsuffixed totals. They are placed alphabetically
            ' among the per-class pairs rather than in a block of their own, and both return True.
            Case "GrossBlock"
                Return True
            Case "KnowhowGross"
                Return True
            Case "KnowhowNet"
                Return True
            Case "LandImprovementsGross"
                Return True
            Case "LandImprovementsNet"
                Return True
            Case "LeaseholdBuildingGross"
                Return True
            Case "LeaseholdBuildingNet"
                Return True
            Case "LeaseholdEquipmentsGross"
                Return True
            Case "LeaseholdEquipmentsNet"
                Return True
            Case "LeaseholdImprovementsGross"
                Return True
            Case "LeaseholdImprovementsNet"
                Return True
            Case "LeaseHoldLandGross"
                Return True
            Case "LeaseHoldLandNet"
                Return True
            Case "LeaseholdOtherAssetsGross"
                Return True
            Case "LeaseholdOtherAssetsNet"
                Return True
            Case "LeaseholdPlantMachineryGross"
                Return True
            Case "LeaseholdPlantMachineryNet"
                Return True
            Case "LeaseholdVehiclesGross"
                Return True
            Case "LeaseholdVehiclesNet"
                Return True
            Case "LicensesGross"
                Return True
            Case "LicensesNet"
                Return True
            Case "LivestockGross"
                Return True
            Case "LivestockNet"
                Return True
            Case "MinesQuarriesGross"
                Return True
            Case "MinesQuarriesNet"
                Return True
            Case "MotorVehiclesGross"
                Return True
            Case "MotorVehiclesNet"
                Return True
            Case "NetBlock"
                Return True
            Case "OfficeBuildingGross"
                Return True
            Case "OfficeBuildingNet"
                Return True
            Case "OfficeEquipmentsGross"
                Return True
            Case "OfficeEquipmentsNet"
                Return True
            Case "OtherBuildingGross"
                Return True
            Case "OtherBuildingNet"
                Return True
            Case "OtherEquipmentsGross"
                Return True
            Case "OtherEquipmentsNet"
                Return True
            Case "OtherFixedAssetsGross"
                Return True
            Case "OtherFixedAssetsNet"
                Return True
            Case "OtherIntangibleAssetsGross"
                Return True
            Case "OtherIntangibleAssetsNet"
                Return True
            Case "PatentsTrademarksDesignGross"
                Return True
            Case "PatentsTrademarksDesignNet"
                Return True
            Case "PlantationsGross"
                Return True
            Case "PlantationsNet"
                Return True
            Case "PlantMachineryGross"
                Return True
            Case "PlantMachineryNet"
                Return True
            Case "RailwaySidingsGross"
                Return True
            Case "RailwaySidingsNet"
                Return True
            Case "ResidentialBuildingGross"
                Return True
            Case "ResidentialBuildingNet"
                Return True
            Case "ShipsVesselsGross"
                Return True
            Case "ShipsVesselsNet"
                Return True
            ' From here the list switches from fixed-asset names to reserve and profit-and-loss
            ' names, which are not in alphabetical order. ProfitLossBalance, ReservesSurplus and
            ' each individual reserve name return True on their own.
            Case "ProfitLossBalance"
                Return True
            Case "ReservesSurplus"
                Return True
            Case "CapitalReserveConsolidation"
                Return True
            Case "CapitalReserve"
                Return True
            Case "EmployeeStockOptionReserve"
                Return True
            Case "SubsidyIncentiveReserve"
                Return True
            Case "RestructuringReserve"
                Return True
            Case "AmalgamationReserve"
                Return True
            Case "BondRedemptionReserve"
                Return True
            Case "CapitalRedemptionReserve"
                Return True
            Case "DebentureRedemptionReserve"
                Return True
            Case "SinkingFundReserve"
                Return True
            Case "SecuritiesPremium"
                Return True
            Case "RevaluationReserve"
                Return True
            Case "ForeignExchangeEarningsReserve"
                Return True
            Case "ForeignCurrencyTranslationReserve"
                Return True
            Case "ContingencyReserve"
                Return True
            Case "SpecialReserve"
                Return True
            Case "HedgingReserve"
                Return True
            Case "GeneralReserve"
                Return True
            ' ProfitLossAccount is a separate entry from ProfitLossBalance above, so each of the
            ' two names returns True independently of the other.
            Case "ProfitLossAccount"
                Return True
            Case "OtherReserves"
                Return True
            ' Every name not matched above lands here and yields False. This includes empty or
            ' Nothing, a differently cased name under binary comparison, and a suffix variant such
            ' as AcquiredGoodwillOpening. An unknown name is thus treated the same as a known
            ' non-member, and callers cannot tell the two apart from the result.
            Case Else
                Return False
        End Select

    End Function

End Module
