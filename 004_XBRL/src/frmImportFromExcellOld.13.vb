Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports each schedule ticked in the list from the chosen workbook, then records in the list
    ''' whether each ticked row succeeded or failed.
    ''' </summary>
    Private Sub btnImportExcel_Click(sender As Object, e As EventArgs) Handles btnImportExcel.Click
        ' Any runtime error in this sub jumps to UI_ErrorHandler. The checks before Excel starts
        ' return early, so they never reach the handler.
        On Error GoTo UI_ErrorHandler
        ' Both checks run before Excel is started, so an early return here leaves nothing to
        ' release.
        If txtPath.Text = "" Then
            MessageBox.Show("Select Excel Sheet from Browse Button.", "GalreRen XBRL", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        ElseIf blnApplicableSchedule = False Then
            MessageBox.Show("Select Applicable Schedule from List.", "GalreRen XBRL", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' A new Excel instance is started on each click. The import calls below take no sheet
        ' argument, so Sheet must be assigned to the right worksheet before each call.
        excel = New Microsoft.Office.Interop.Excel.Application()
        wb = excel.Workbooks.Open(txtPath.Text)
        ' Application.Sheets returns the sheets of the active workbook, so this workbook must be
        ' active before any excel.Sheets lookup below, or the lookups would read another open
        ' workbook.
        wb.Activate()
        ' The template is recognised only by its sheet count. Sheets are fetched below by fixed
        ' position and by exact name, and every import call passes fixed numbers, so any workbook
        ' with a different count is refused before anything is read.
        If excel.Sheets.Count <> 102 Then
            MsgBox("Excel Template that you are importing is not matching with the Template provided. Please send your file to CorporateSupport@support.example for confirmation.", MsgBoxStyle.Information)
            'release com object.
            wb.Saved = True
            wb.Close()
            excel.Quit()
            releaseObject(excel)
            releaseObject(wb)
            releaseObject(Sheet)
            ' Returning here skips the schedule loop, so no row's status changes for a refused
            ' workbook.
            Return
        End If

        ' Only the non-empty rows of the schedule list are visited, in list order.
        For i As Int16 = 0 To sprSchedule_Sheet1.NonEmptyRowCount - 1
            ' Reset for every row so the status written after the Select reflects only this row,
            ' not a success carried over from an earlier one.
            blnUploadStatus = False
            ' The title in column 1 is matched after trimming against the exact text of each Case.
            ' Column 0 holds the tick and column 2 receives the status.
            Select Case sprSchedule_Sheet1.Cells(i, 1).Text.Trim
                Case "[400100] Disclosure Of General Information About Company"
                    ' Every Case checks the tick itself, so an unticked row imports nothing even
                    ' when its title matches.
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        ' This sheet is taken by position rather than by name, so it depends on
                        ' the template's sheet order. The sheet count checked above does not prove
                        ' that order.
                        Sheet = excel.Sheets(2)
                        ' Company and document information both come from the same sheet, so no
                        ' new Sheet is assigned between these two calls.
                        ImportCompanyInfo("CompanyInfo", 2)
                        ImportDocumentInfo("Company Document Info", 2)

                        Sheet = excel.Sheets(3)
                        ImportDetailsOfPrincipalProduct("Details of Product And ServicesFY12", 3)
                    End If
                Case "[100100] Balance Sheet"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        ' The balance sheet is looked up by name, so renaming this sheet in the
                        ' template would break the lookup.
                        Sheet = excel.Sheets("Balance Sheet")
                        ImportSchedule("BalanceSheetFY12", 7)
                    End If

                Case "[100200] Statement Of Profit And Loss"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        ' The profit and loss sheet is also taken by position, unlike the other
                        ' statements, which are taken by name.
                        Sheet = excel.Sheets(5)
                        ImportSchedule("IncomeStatementMain", 4)
                    End If

                Case "[100300] Cash Flow Statement, Direct"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Cash Flow Statement, Direct")
                        ImportSchedule("CashFlowDirectMethod", 7)

                    End If
                Case "[100400] Cash Flow Statement, Indirect"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Cash Flow Statement, Indirect")
                        ImportSchedule("CashFlowIndirectMethod", 6)
                    End If
                Case "[200100] Notes - Share Capital"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Share Capital")
                        ImportSchedule("Share Capital", 4)

                        Sheet = excel.Sheets("DisclOfClassesOfShareCapital")
                        ' Current-year and previous-year calls write to the same target name.
                        ' Within one sheet they are told apart only by their numeric arguments.
                        ImportCYDetailsOfTable("DetailsOfClassesOfShareCapitalFY12", 4, 2, 3, 21, 103, 1)
                        ImportPYDetailsOfTable("DetailsOfClassesOfShareCapitalFY12", 4, 23, 3, 42, 103, 1)
                        Sheet = excel.Sheets("DisclOfSholdMTFivePInComp")
                        ImportCYDetailsOfTable("DetailsOfShareHoldingFivePercentFY12", 4, 1, 3, 8, 20, 1)
                        ImportPYDetailsOfTable("DetailsOfShareHoldingFivePercentFY12", 4, 9, 3, 16, 20, 9)
                    End If

                Case "[200200] Notes - Reserves And Surplus"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Reserves And Surplus")
                        ImportSchedule("ReservsAndSurplus", 4)

                        Sheet = excel.Sheets("StatementOfChangesInReserves")
                        ' Same pattern: one sheet, two calls with different numbers, and the same
                        ' target name for both years.
                        ImportCYDetailsOfTable("Notes ResurveAndSurplus - ChangesInReserveFY12", 6, 2, 4, 32, 0, 1)
                        ImportPYDetailsOfTable("Notes ResurveAndSurplus - ChangesInReserveFY12", 6, 33, 4, 63, 0, 1)
                    End If
                Case "[200300] Notes - Borrowings"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Borrowings")
                        ImportSchedule("NotesBorrowingFY12", 4)

                        Sheet = excel.Sheets("DetailsOfBorrowings")
                        ImportCYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", 4, 1, 3, 13, 0, 1)
                        ImportPYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", 4, 14, 3, 26, 0, 1)

                        ' Here the two years come from separate CY and PY sheets, and the CY and
                        ' PY calls pass identical numbers.
                        Sheet = excel.Sheets("DetailsOfBondsOrDebenturesCY")
                        ImportCYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", 4, 1, 3, 12, 0, 1)
                        Sheet = excel.Sheets("DetailsOfBondsOrDebenturesPY")
                        ImportPYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", 4, 1, 3, 12, 0, 1)

                    End If
                Case "[200400] Notes - Non-Current Investments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Non-Current Investments")
                        ImportSchedule("NotesNonCurrentInvestmentFY12", 4)

                        ' Separate CY and PY sheets again, with identical numbers in both calls.
                        Sheet = excel.Sheets("DetailsOfNoncurrentInvestmentCY")
                        ImportCYDetailsOfTable("NotesDetailsNonCurrentInvestmentFY12", 4, 1, 3, 10, 0, 1)

                        Sheet = excel.Sheets("DetailsOfNoncurrentInvestmentPY")
                        ImportPYDetailsOfTable("NotesDetailsNonCurrentInvestmentFY12", 4, 1, 3, 10, 0, 1)
                    End If
                Case "[200500] Notes - Current Investments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Current Investments")
                        ImportSchedule("NotesCurrentInvestmentFY12", 4)

                        Sheet = excel.Sheets("Details Of Current InvestmentCY")
                        ImportCYDetailsOfTable("NotesDetailsCurrentInvestmentFY12", 4, 1, 3, 9, 0, 1)

                        Sheet = excel.Sheets("Details Of Current InvestmentPY")
                        ImportPYDetailsOfTable("NotesDetailsCurrentInvestmentFY12", 4, 1, 3, 9, 0, 1)
                    End If
                Case "[200600] Notes - Subclassification And Notes On Liabilities And Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("SubClassif.-NotesOnLiabAndAssts")
                        ImportSchedule("NotesSubclassificationFY12", 4)

                        Sheet = excel.Sheets("DisclosureOfBreakupOfProvisions")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", 4, 2, 3, 3, 37, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", 4, 4, 3, 5, 37, 1)

                        Sheet = excel.Sheets("DisclosureOfDetailOfProdProp")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailProducingProertiesFY12", 4, 2, 3, 7, 5, 1)
                        ' The previous-year call on this sheet differs from the current-year call
                        ' in several of its numbers, not just one.
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailProducingProertiesFY12", 9, 2, 7, 7, 10, 1)

                        Sheet = excel.Sheets("DisclOfPreproducingProperties")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", 5, 1, 4, 17, 6, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", 10, 1, 9, 17, 11, 1)

                        Sheet = excel.Sheets("Loans And Advances")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-LoansAndAdvancesFY12", 4, 4, 3, 16, 0, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-LoansAndAdvancesFY12", 4, 20, 3, 32, 0, 17)

                        Sheet = excel.Sheets("ClassOfLTermTradeRecbls")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", 4, 2, 3, 12, 7, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", 10, 2, 9, 12, 13, 1)

                        Sheet = excel.Sheets("Classification Of Inventories")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsInventoriesFY12", 4, 2, 3, 7, 16, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsInventoriesFY12", 19, 2, 18, 7, 31, 1)

                        Sheet = excel.Sheets("SubClassiOfTradeReceivables")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsTradeReceivablesFY12", 4, 2, 3, 12, 7, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsTradeReceivablesFY12", 10, 2, 9, 12, 13, 1)

                        Sheet = excel.Sheets("DisclOfBalancesWithBanks")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsBankBalanceFY12", 5, 1, 4, 3, 0, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsBankBalanceFY12", 5, 4, 4, 6, 0, 1)

                        Sheet = excel.Sheets("DisclOfBalancesWithForeignBanks")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", 5, 1, 4, 4, 0, 1)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", 5, 5, 4, 8, 0, 1)
                    End If
                Case "[200700] Notes - Additional Disclosures On Balance Sheet"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("AddDisclOnBalanceSheet")
                        ImportSchedule("AdditionalDetailsBalanceSheet", 4)

                        Sheet = excel.Sheets("DisclReqdUnderMsAct2006CY")
                        ImportCYDetailsOfTable("NotesDetailsMSMEDFY12", 5, 1, 4, 11, 50, 1)

                        Sheet = excel.Sheets("DisclReqdUnderMsAct2006PY")
                        ImportPYDetailsOfTable("NotesDetailsMSMEDFY12", 5, 1, 4, 11, 50, 1)

                        Sheet = excel.Sheets("AcqnAndDisposalOfInvestment")
                        ImportCYDetailsOfTable("NotesAcquisitionDisposalInvestmentsFY12", 4, 1, 3, 7, 50, 1)
                        ImportPYDetailsOfTable("NotesAcquisitionDisposalInvestmentsFY12", 4, 8, 3, 14, 50, 1)
                    End If
                Case "[200800] Notes - Disclosure Of Accounting Policies, Changes In Accounting Policies And Estimates"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("DisclOfAccntPol&ChgsInActPol")
                        ImportSchedule("NotesChangesInAccountingPolicies", 4)
                    End If
                Case "[200900] Notes - Events Occurring After Balance Sheet Date"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("EventsOccurringAfterBSDate")
                        ImportSchedule("NotesEventsOccuringAfterBalanceSheetDate", 4)
                    End If
                Case "[201000] Notes - Tangible Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Tangible Assets")
                        ImportSchedule("NotesTangibleAssetsFY12", 4)

                        Sheet = excel.Sheets("DisclosureOfTangibleAssets")
                        ' Asset disclosures use their own pair of routines, which take seven
                        ' arguments, and each year is read from the same sheet.
                        ImportCYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", 6, 4, 3, 30, 3, 74)
                        ImportPYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", 79, 4, 76, 30, 3, 147)

                        Sheet = excel.Sheets("DisclOfAdinalInfoTangibleAsset")
                        ImportCYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", 6, 4, 3, 19, 3, 74)
                        ImportPYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", 78, 4, 75, 19, 3, 146)


                    End If
                Case "[201100] Notes - Intangible Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Intangible Assets")
                        ImportSchedule("NotesIntangibleAssets", 4)

                        Sheet = excel.Sheets("DisclosureOfIntangibleAssets")
                        ImportCYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", 6, 4, 3, 30, 2, 49)
                        ImportPYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", 54, 4, 51, 30, 2, 97)


                        Sheet = excel.Sheets("DisclOfAdinalInfoIntangibleAsts")
                        ImportCYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", 6, 4, 3, 13, 2, 49)
                        ImportPYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", 53, 4, 50, 13, 2, 96)

                        Sheet = excel.Sheets("DisclOfInfoOnMatIndIntangAssets")
                        ' Material individual intangible assets use a dedicated pair of routines
                        ' rather than the general table import.
                        ImportCYInformationOnMaterialIndividualIntangibleAssets("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", 5, 2, 4, 5, 26, 1)
                        ImportPYInformationOnMaterialIndividualIntangibleAssets("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", 5, 6, 4, 8, 26, 1)
                    End If
                Case "[201200] Notes - Employee Benefits"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Employee Benefits")
                        ImportSchedule("NotesEmployeeBenefits", 4)

                        Sheet = excel.Sheets("DisclosureOfDefinedBenefitPlans")
                        ' The RowFieldName variants take one fewer numeric argument than the
                        ' general table import.
                        ImportCYDetailsOfTableRowFieldName("NotesOfDefinedBenefitPlansFY12", 6, 2, 4, 4, 111)
                        ImportPYDetailsOfTableRowFieldName("NotesOfDefinedBenefitPlansFY12", 6, 5, 4, 7, 111)
                    End If
                Case "[201300] Notes - Segments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Segments")
                        ImportSchedule("NotesSegmentReporting", 4)

                        Sheet = excel.Sheets("DisclOfPrimaryReportableSeg")
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", 5, 2, 3, 20, 27, 1)
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", 30, 2, 27, 20, 52, 1)

                        Sheet = excel.Sheets("DisclOfSecondaryReportableSeg")
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", 5, 2, 3, 20, 27, 1)
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", 30, 2, 27, 20, 52, 1)

                        Sheet = excel.Sheets("DisclOfRevAsstBasedOnLocation")
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", 4, 2, 3, 2, 4, 1)
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", 6, 2, 5, 2, 6, 1)

                        Sheet = excel.Sheets("DisclOfRevAsstBasedOnLocation")
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", 4, 4, 3, 7, 4, 1)
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", 6, 4, 5, 7, 6, 1)
                    End If
                Case "[201400] Notes - Leases"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Leases")
                        ImportSchedule("NotesLeases", 4)

                        Sheet = excel.Sheets("DetailsOfLeasesTables")

                        ' Several lease tables are read from this one sheet, each with its own CY
                        ' and PY numbers.
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", 5, 3, 4, 5, 8, 3)
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", 11, 3, 10, 5, 14, 3)

                        Sheet = excel.Sheets("DetailsOfLeasesTables")
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", 5, 7, 4, 7, 8, 1)
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", 11, 7, 10, 7, 14, 1)

                        Sheet = excel.Sheets("DetailsOfLeasesTables")
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", 5, 9, 4, 11, 8, 1)
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", 11, 9, 10, 11, 14, 1)

                        Sheet = excel.Sheets("DetailsOfLeasesTables")
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", 5, 13, 4, 13, 8, 1)
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", 11, 13, 10, 13, 14, 1)
                    End If
                Case "[201500] Notes - Impairment"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Impairment")
                        ImportSchedule("NotesImpairmentAssets", 4)

                        Sheet = excel.Sheets("DisclImpmtLoss&RevOfImpmtLoss")
                        ImportCYDetailsOfTable("DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", 5, 2, 4, 7, 7, 1)
                        ImportPYDetailsOfTable("DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", 11, 2, 10, 7, 13, 1)

                        Sheet = excel.Sheets("DisclOfImpmtOfAsstInPSegment")
                        ImportCYDetailsOfTable("DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", 4, 2, 3, 5, 24, 1)
                        ImportPYDetailsOfTable("DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", 4, 6, 3, 9, 24, 1)

                        Sheet = excel.Sheets("DisclOfImpmtLossRecogOrReversed")
                        ImportCYDetailsOfTable("DetailsOfImpairmentLossRecognisedOrReversedFY12", 4, 2, 3, 11, 33, 1)
                        ImportPYDetailsOfTable("DetailsOfImpairmentLossRecognisedOrReversedFY12", 36, 2, 35, 11, 65, 1)
                    End If
                Case "[201600] Notes - Related Party"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Related Party")
                        ImportSchedule("NotesRelatedParty", 4)

                        Sheet = excel.Sheets("DisclRelAndTrancBetReltdPartsCY")
                        ImportCYDetailsOfTable("NotesDetailsOfRelatedPartyFY12", 4, 1, 3, 8, 0, 1)

                        Sheet = excel.Sheets("DisclRelAndTrancBetReltdPartsPY")
                        ImportPYDetailsOfTable("NotesDetailsOfRelatedPartyFY12", 4, 1, 3, 8, 0, 1)
                    End If
                Case "[201700] Notes - Government Grants"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Government Grants")
                        ImportSchedule("NotesGovernmentGrantAndSubsidies", 4)
                    End If
                Case "[201800] Notes - Borrowing Cost"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Borrowing Cost")
                        ImportSchedule("NotesBorrowingCostFY12", 4)
                    End If
                Case "[201900] Notes - Income Taxes"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Income Taxes")
                        ImportSchedule("NotesProvisionsAndContingencies", 4)
                    End If
                Case "[202000] Notes - Discontinuing Operations"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Discontinuing Operations")
                        ImportSchedule("NotesDiscontinuingOperations", 4)

                        Sheet = excel.Sheets("DisclOfDiscontOpsCY")
                        ImportCYDetailsOfTable("NotesDODiscloserFY12", 6, 1, 3, 26, 0, 1)

                        Sheet = excel.Sheets("DisclOfDiscontOpsPY")
                        ImportPYDetailsOfTable("NotesDODiscloserFY12", 6, 1, 3, 26, 0, 1)
                    End If
                Case "[202100] Notes - Other Provisions, Contingent Liabilities And Contingent Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("OtherProvsContLiabAndAssets")
                        ImportSchedule("NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12", 4)

                        Sheet = excel.Sheets("DetailsOfOtherProvisions")
                        ImportCYDetailsOfTable("NotesOtherProvisionDiscloserFY12", 6, 2, 5, 14, 13, 1)
                        ImportPYDetailsOfTable("NotesOtherProvisionDiscloserFY12", 17, 2, 16, 14, 24, 1)

                        Sheet = excel.Sheets("DetailOfContingentLiabilities")
                        ImportCYDetailsOfTable("NotesOtherProvisionContingentLiabilitiesFY12", 4, 2, 3, 6, 37, 1)
                        ImportPYDetailsOfTable("NotesOtherProvisionContingentLiabilitiesFY12", 39, 2, 38, 6, 72, 1)
                    End If
                Case "[202200] Notes - Effects Of Changes In Foreign Exchange Rates"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("EffectsOfChangesInForgExchRates")
                        ImportSchedule("NotesForeignExchangeTransactions", 4)
                    End If
                Case "[202300] Notes - Amalgamation"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Amalgamation")
                        ImportSchedule("NotesAmalgamationFY12", 4)

                        Sheet = excel.Sheets("DetailsOfAmalgamations")
                        ' Only a current-year table is imported for amalgamations.
                        ImportCYDetailsOfTable("NotesAmalgamationDiscloserFY12", 5, 1, 3, 18, 0, 1)
                    End If
                Case "[202400] Notes - Investments In Associates"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Investments In Associates")
                        ImportSchedule("NotesInvestmentInAssociatesDisclosureFY12", 5)

                        Sheet = excel.Sheets("Investments In Associates")
                        ' This table comes from the same sheet and has the same target name as the
                        ' ImportSchedule call just above.
                        ImportCYDetailsOfTable("NotesInvestmentInAssociatesDisclosureFY12", 5, 1, 4, 21, 0, 1)
                    End If
                Case "[202500] Notes - Financial Reporting Of Interests In Joint Ventures"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("FinanReprtingOfIntInJtVentures")
                        ImportSchedule("NotesFinancialReportingofInterestsinJointVenturesFY12", 4)

                        Sheet = excel.Sheets("DisclOfIntInSigJtVentures")
                        ' Only a current-year table is imported for joint ventures.
                        ImportCYDetailsOfTable("NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12", 4, 1, 3, 9, 0, 1)

                    End If
                Case "[202600] Notes - Consolidated Financial Statements"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("ConsolidatedFinancialStatements")
                        ImportSchedule("NotesConsolidatedFinancialStatementsFY12", 4)

                        Sheet = excel.Sheets("DisclOfDetailsOfSubsidiaries")
                        ' Only a current-year table is imported for subsidiaries.
                        ImportCYDetailsOfTable("NotesConsolidatedFinancialStatementsDiscloserFY12", 5, 1, 4, 9, 0, 1)
                    End If
                Case "[202700] Notes - Cash Flow Statements"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Cash Flow Statements")
                        ImportSchedule("NotesCashFlowStatementAndBalance", 4)
                    End If
                Case "[202800] Notes - Subsidiary Information"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Subsidiary Information")
                        Sheet = excel.Sheets("Subsidiary Information")
                        ' Subsidiary information has no ImportSchedule call; only the current-year
                        ' table is read.
                        ImportCYDetailsOfTable("NoteSubsidiaryInformationFY12", 5, 1, 3, 45, 0, 1)
                    End If
                Case "[300100] Notes - Revenue"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Revenue")
                        ImportSchedule("NotesRevenueFY12", 4)
                    End If
                Case "[300200] Notes - Construction Contracts"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Construction Contracts")
                        ImportSchedule("NotesConstructionContractsFY12", 4)
                    End If
                Case "[300300] Notes - Earnings Per Share"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Earnings Per Share")
                        ImportSchedule("NotesEarningPerShare", 4)
                    End If
                Case "[300400] Notes - Employee Share-Based Payments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Employee Share-Based Payments")
                        ImportSchedule("NotesEmployeeSharebasedPaymentsFY12", 4)

                        Sheet = excel.Sheets("DisclOfT&COfEmpShBasPayAngtsCY")
                        ImportCYDetailsOfTable("DisclosureOfTermsAndConditionsFY12", 5, 1, 4, 8, 0, 1)

                        Sheet = excel.Sheets("DisclOfT&COfEmpShBasPayAngtsPY")
                        ImportPYDetailsOfTable("DisclosureOfTermsAndConditionsFY12", 5, 1, 4, 8, 0, 1)

                        Sheet = excel.Sheets("Num&WghtAvgExerPriOfStkOpt")
                        ImportCYDetailsOfTable("DisclosureOfNumberAndWeightedAverageExerciseFY12", 5, 2, 4, 3, 11, 1)
                        ImportPYDetailsOfTable("DisclosureOfNumberAndWeightedAverageExerciseFY12", 5, 4, 4, 5, 11, 1)

                        Sheet = excel.Sheets("NumWhtAvgRemConLifeOfOSStkOpt")
                        ImportCYDetailsOfTable("DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", 5, 1, 4, 2, 0, 1)
                        ImportPYDetailsOfTable("DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", 5, 3, 4, 4, 0, 1)
                    End If
                Case "[300500] Notes - Subclassification And Notes On Income And Expenses"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("SubclasfcnAndNotsOnIncmAndExpns")
                        ImportSchedule("NotesSubclassificationAndNotesOnIncomeAndExpensesFY12", 5)
                    End If
                Case "[300600] Notes - Additional Information Statement Of Profit And Loss"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("AddInfoStatementOfProfitAndLoss")
                        ImportSchedule("AdditionalDetailsIncomeStatement", 4)

                        Sheet = excel.Sheets("DtlTablesOnAddInfoProfilAndLoss")
                        ' All of these additional profit and loss tables sit on one sheet, each
                        ' with its own set of numbers.
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", 4, 2, 3, 3, 24, 1)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", 4, 4, 3, 5, 24, 1)

                        Sheet = excel.Sheets("DtlTablesOnAddInfoProfilAndLoss")
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", 28, 2, 26, 3, 47, 1)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", 28, 4, 26, 5, 47, 1)

                        Sheet = excel.Sheets("DtlTablesOnAddInfoProfilAndLoss")
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfWorkInProgressFY12", 51, 2, 49, 3, 70, 1)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfWorkInProgressFY12", 51, 4, 49, 5, 70, 1)


                        Sheet = excel.Sheets("DtlTablesOnAddInfoProfilAndLoss")
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", 74, 2, 72, 3, 123, 1)

                        Sheet = excel.Sheets("DtlTablesOnAddInfoProfilAndLoss")
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", 74, 4, 72, 5, 123, 1)


                        Sheet = excel.Sheets("DtlTablesOnAddInfoProfilAndLoss")
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 127, 2, 125, 3, 152, 1)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 127, 4, 125, 5, 152, 1)

                        Sheet = excel.Sheets("DetOfManufAndTradedGoods")
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", 5, 2, 3, 5, 105, 1)

                        Sheet = excel.Sheets("DetOfManufAndTradedGoods")
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", 5, 6, 3, 9, 105, 1)
                    End If

                Case "[300700] Notes - Director Remuneration And Other Information"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("DirectorRemunAndOtherInfo")
                        ' Director remuneration imports only a current-year table and has no
                        ' ImportSchedule call.
                        ImportCYDetailsOfTable("NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector", 4, 1, 3, 16, 0, 1)
                    End If
                Case "[300800] Notes - Disclosures Pertaining To Real Estate Enterprises"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("DisclPertningToRealEstateEntprs")
                        ImportSchedule("NotesDisclosurespertainingtorealestateFY12", 4)

                    End If
                Case "[300900] Notes - Financial Instruments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Financial Instruments")
                        ImportSchedule("NotesFinancialinstrumentsFY12", 4)

                    End If
                Case "[400200] Disclosures - Auditors Report"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Disclosures - Auditors Report")
                        ImportSchedule("DisclosuresAuditorsReport", 4)

                        Sheet = excel.Sheets("DisclOfAuditorsQalfRvsnAdvRmrks")
                        ImportCYDetailsOfTableRowFieldName("DetailsAuditorOpinionFY12", 4, 2, 3, 5, 42)
                        ImportPYDetailsOfTableRowFieldName("DetailsAuditorOpinionFY12", 4, 6, 3, 9, 42)

                        Sheet = excel.Sheets("DetailsRegardingAuditors")
                        ImportCYDetailsOfTable("DetailsAuditorFY12", 4, 1, 3, 10, 10, 1)
                        ImportPYDetailsOfTable("DetailsAuditorFY12", 13, 1, 12, 10, 20, 1)

                    End If
                Case "[400300] Disclosures - Signatories Of Balance Sheet"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets("Disclosures - Signatories Of BS")
                        ' The company secretary, director and manager are all read from this one
                        ' signatories sheet.
                        ImportCompanySecretory("Signatory Company Secretary", 5)
                        ImportDirector("Signatory Director", 5)
                        ImportManager("Signatory Manager", 5)
                    End If
                Case "[400400] Disclosures - Directors Report"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then


                        Sheet = excel.Sheets("Disclosures - Directors Report")
                        ImportSchedule("DisclosuresDirectorReport", 4)

                        Sheet = excel.Sheets("DisclRelToEmpStkOptScheme")
                        ' The stock option, stock purchase and signing-director tables each import
                        ' only current-year data.
                        ImportCYDetailsOfTable("DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12", 5, 1, 4, 26, 0, 1)

                        Sheet = excel.Sheets("DisclRelToEmplStkPurScheme")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12", 4, 1, 3, 7, 0, 1)

                        Sheet = excel.Sheets("DetailsOfDirectorsSigngBoardRpt")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport", 4, 1, 3, 6, 0, 1)
                    End If


            End Select
            ' One flag covers every import call made for the row, so the row shows a single
            ' outcome for all its tables. A ticked row whose title matches no Case keeps the False
            ' set above and is marked Failed. Unticked rows are left as they are.
            If blnUploadStatus = True And sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                sprSchedule_Sheet1.Cells(i, 2).Text = "successfully"
                ' Unticking a successful row means running the import again with the same list
                ' skips it, while Failed rows stay ticked and are retried.
                sprSchedule_Sheet1.Cells(i, 0).Value = False
            ElseIf blnUploadStatus = False And sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                sprSchedule_Sheet1.Cells(i, 2).Text = "Failed"
            End If
        Next i
        ' This message is shown whenever the loop finishes, even if some rows were marked Failed.
        ' The per-row result is in column 2.
        MsgBox("Import Process Completed", MsgBoxStyle.Information)
' This point is reached both after the loop finishes and by Resume from the error handler, so the
' workbook is closed and Excel is quit on both paths. An error here (no workbook open) is passed
' over, so it can't send the handler back here again.
ReleaseExcel:
        On Error Resume Next
        'release com object.
        wb.Saved = True
        wb.Close()
        excel.Quit()
        ' Each COM reference the form holds is handed to releaseObject after Quit.
        releaseObject(excel)
        releaseObject(wb)
        releaseObject(Sheet)

        ' This keeps the normal path from falling into the error handler.
        Exit Sub

UI_ErrorHandler:
        ' Only this error number takes this branch. It writes nothing to the log and closes the
        ' workbook and quits Excel through ReleaseExcel.
        If Err.Number = -2146827284 Then
            Resume ReleaseExcel
        Else
            ' Any other error is logged and then handled through ReleaseExcel instead of ending
            ' the sub. The completion message is not shown on this path.
            LogError(Err.Description, "frmImportFromExcell - btnImportExcel")
            Resume ReleaseExcel
        End If

    End Sub

End Class
