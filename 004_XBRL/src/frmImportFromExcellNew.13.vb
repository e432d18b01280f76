' Imports a filled-in Excel workbook into the application, one ticked schedule at a time. The
' button handler first checks that a path and an applicable schedule have been chosen. It then
' opens the workbook through Excel automation, rejects a workbook whose sheet count differs from
' 46, and asks before importing one whose version cell holds unexpected text. It walks the rows of
' the schedule grid sprSchedule_Sheet1; for each ticked row it points the shared Sheet field at
' the matching worksheet and calls that schedule's import routines, then writes the row's outcome
' from the shared flag blnUploadStatus back into the grid. Once Excel has been started, every exit
' quits it and closes any opened workbook without saving, and an exception is rethrown after that
' cleanup.
Imports System.IO
Imports Microsoft.Office.Interop
Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import synchronously inside the click event, so the form cannot respond until
    ''' every ticked row has been processed and the final message box has been dismissed.
    ''' </summary>
    Private Sub btnImportExcel_Click(sender As Object, e As EventArgs) Handles btnImportExcel.Click

        ' Only the exact empty string is rejected here. A path made of spaces passes this check
        ' and goes to Workbooks.Open, where the Catch block below handles the resulting failure.
        If txtPath.Text = "" Then
            MessageBox.Show("Select Excel Sheet from Browse Button.", "GalreRen XBRL", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' blnApplicableSchedule is set outside this handler. While it is False the import stops
        ' here, before any Excel object exists, so there is nothing to close or release.
        If blnApplicableSchedule = False Then
            MessageBox.Show("Select Applicable Schedule from List.", "GalreRen XBRL", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Both fields are cleared before the Try. If Open then fails, the IsNot Nothing checks in
        ' the Catch block see Nothing and cannot act on a workbook or sheet left over from an
        ' earlier click.
        wb = Nothing
        Sheet = Nothing
        ' A fresh Excel instance is started on every click. The line sits outside the Try, so a
        ' failure to start Excel goes straight to the caller without running the Catch block.
        excel = New Excel.Application
        Try
        ' Opens the file named in txtPath. A bad path or an unreadable file throws here; the Catch
        ' block then quits Excel and skips the workbook close because wb is still Nothing.
        wb = excel.Workbooks.Open(txtPath.Text)
        ' Activation matters because excel.Sheets below is the application-level collection, which
        ' refers to the active workbook. Activating makes the sheet count and every later
        ' Sheets.Item lookup target the file just opened.
        wb.Activate()

        ' A structural guard that accepts exactly 46 worksheets. A copy with one sheet added (47)
        ' or one removed (45) is treated as a different template, and nothing is imported from it.
        If excel.Sheets.Count <> 46 Then
            MsgBox("Excel Template that you are importing is not matching with the Template provided. Please send your file to support@vendor.example " & "for confirmation.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            ' Setting Saved to True lets Close run without a save prompt. The workbook is only
            ' read, so nothing is written back to it. The same set-saved, close, quit and release
            ' sequence is repeated at every exit below.
            wb.Saved = True
            wb.Close()
            excel.Quit()
            releaseObject(excel)
            releaseObject(wb)
            ' Sheet is still Nothing on this path, because it was cleared before the Try and
            ' nothing has been assigned to it yet.
            releaseObject(Sheet)
            Exit Sub
        End If

        ' The version check reads the BalanceSheet worksheet by name. If the workbook has no sheet
        ' with that name, Item throws, and the Catch block cleans up and rethrows.
        Sheet = excel.Sheets.Item("BalanceSheet")

        ' Compares the displayed text of row 1, column 5 (cell E1) after trimming. Surrounding
        ' spaces do not matter, but any other difference in the label, such as a different version
        ' number, triggers the question below.
        If Trim(Sheet.Cells(1, 5).Text.ToString) <> "Version 16.0.0" Then
            ' A version mismatch is not fatal. Answering Yes continues with the normal import.
            ' Answering No closes everything and returns before the grid is touched, so no row
            ' status changes.
            If MsgBox("Excel Template that you are importing is not latest as per new Taxonomy 2016. If Imported then Unmatch element will not be imported. Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                wb.Saved = True
                wb.Close()
                excel.Quit()
                releaseObject(excel)
                releaseObject(wb)
                releaseObject(Sheet)
                Exit Sub
            End If
        End If

        ' Walks the grid rows from 0 to NonEmptyRowCount - 1. With no non-empty rows the body
        ' never runs and only the completion message appears. The counter is Int16, so a count
        ' above 32,767 would overflow it.
        For i As Int16 = 0 To sprSchedule_Sheet1.NonEmptyRowCount - 1
            ' Reset for each row so the status written after the Select reflects only this row.
            ' This handler never sets the flag to True itself; a row is reported as successful
            ' only if one of the routines called for it sets the shared flag.
            blnUploadStatus = False

            ' Column 1 holds the schedule title, and its trimmed text must equal one of the Case
            ' strings exactly as written. A ticked row whose title matches no Case runs no import,
            ' keeps the flag False, and is marked Failed below.
            Select Case sprSchedule_Sheet1.Cells(i, 1).Text.Trim
                Case "[400100] Disclosure Of General Information About Company"
                    ' Column 0 is the tick box. Only rows whose value is True import anything, and
                    ' the same test after the Select decides whether any status is written for the
                    ' row.
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        ' Unlike every other schedule, the company information sheets are fetched
                        ' by position (the second and third worksheets) rather than by name.
                        ' Reordering the first sheets of the template therefore changes what is
                        ' read here.
                        Sheet = excel.Sheets.Item(2)
                        ' Both calls follow a single assignment, so they work on the same second
                        ' worksheet.
                        ImportCompanyInfo("CompanyInfo", 2)
                        ImportDocumentInfo("Company Document Info", 2)

                        ' Sheet is repointed before the next routine because the import routines
                        ' receive no worksheet in their arguments. The sheet each one works on is
                        ' whatever Sheet holds at the moment of the call.
                        Sheet = excel.Sheets.Item(3)
                        ImportDetailsOfPrincipalProduct("Details of Product And ServicesFY12", 3)
                    End If

                ' The four primary statements each make a single ImportSchedule call on their own
                ' named sheet, with no current-year or previous-year table calls.
                Case "[100100] Balance Sheet"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("BalanceSheet")
                        ' The second argument is a literal that differs by schedule: 7 here and
                        ' for direct cash flow, 6 for indirect cash flow, 4 for profit and loss
                        ' and most notes. Keep each value paired with the sheet it appears with.
                        ImportSchedule("BalanceSheetFY12", 7)
                    End If

                Case "[100200] Statement Of Profit And Loss"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("StatementOfProfitAndLoss")
                        ImportSchedule("IncomeStatementMain", 4)
                    End If

                Case "[100300] Cash Flow Statement, Direct"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("CashFlowStatementDirect")
                        ImportSchedule("CashFlowDirectMethod", 7)
                    End If

                Case "[100400] Cash Flow Statement, Indirect"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("CashFlowStatementIndirect")
                        ' The indirect cash flow statement is the only schedule passed 6 as the
                        ' second argument.
                        ImportSchedule("CashFlowIndirectMethod", 6)
                    End If

                Case "[200100] Notes - Share Capital"

                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("ShareCapital")
                        ImportSchedule("Share Capital", 4)

                        Sheet = excel.Sheets.Item("ShareCapital")
                        ' The recurring table pattern is ImportCYDetailsOfTable followed by
                        ' ImportPYDetailsOfTable, with the same table name and seven literals
                        ' each. Here CY is (35, 2, 34, 22, 138, 2) and PY is (143, 2, 142, 22,
                        ' 246, 2): the first, third and fifth numbers are larger in the PY call,
                        ' while the second, fourth and last are equal. Change both calls of a pair
                        ' together.
                        ImportCYDetailsOfTable("DetailsOfClassesOfShareCapitalFY12", 35, 2, 34, 22, 138, 2)
                        ImportPYDetailsOfTable("DetailsOfClassesOfShareCapitalFY12", 143, 2, 142, 22, 246, 2)

                        Sheet = excel.Sheets.Item("ShareCapital")
                        ' The second table on the same sheet follows the same CY-then-PY order.
                        ' The PY call's first number, 300, comes after the CY call's fifth number,
                        ' 296.
                        ImportCYDetailsOfTable("DetailsOfShareHoldingFivePercentFY12", 251, 2, 250, 10, 296, 2)
                        ImportPYDetailsOfTable("DetailsOfShareHoldingFivePercentFY12", 300, 2, 299, 10, 345, 2)


                    End If

                Case "[200200] Notes - Reserves And Surplus"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("ReservesAndSurplus")
                        ImportSchedule("ReservsAndSurplus", 4)

                        Sheet = excel.Sheets.Item("ReservesAndSurplus")
                        ' Same pairing as above. The CY call's fifth number is 41 and the PY
                        ' call's first is 46, so the PY numbers again begin after the CY ones.
                        ImportCYDetailsOfTable("Notes ResurveAndSurplus - ChangesInReserveFY12", 15, 2, 14, 35, 41, 2)
                        ImportPYDetailsOfTable("Notes ResurveAndSurplus - ChangesInReserveFY12", 46, 2, 45, 35, 72, 2)
                    End If

                Case "[200300] Notes - Borrowings"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Borrowings")
                        ImportSchedule("NotesBorrowingFY12", 4)

                        Sheet = excel.Sheets.Item("Borrowings")
                        ' Borrowings has two table pairs after the flat schedule: the general
                        ' borrowings table and the bonds or debentures table.
                        ImportCYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", 17, 2, 16, 14, 44, 2)
                        ImportPYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", 48, 2, 47, 14, 75, 2)

                        Sheet = excel.Sheets.Item("Borrowings")
                        ImportCYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", 79, 2, 78, 13, 109, 2)
                        ' Repointing Sheet between the CY and PY calls selects the same Borrowings
                        ' worksheet again, so the PY call still works on that sheet.
                        Sheet = excel.Sheets.Item("Borrowings")
                        ImportPYDetailsOfTable("NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", 113, 2, 112, 13, 143, 2)

                    End If

                Case "[200400] Notes - Non-Current Investments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("NoncurrentInvestments")
                        ImportSchedule("NotesNonCurrentInvestmentFY12", 4)

                        Sheet = excel.Sheets.Item("NoncurrentInvestments")
                        ' Non-current and current investments pass identical literals (18, 2, 17,
                        ' 11, 56, 2 for CY; 60, 2, 59, 11, 98, 2 for PY). Only the worksheet held
                        ' in Sheet and the table name differ.
                        ImportCYDetailsOfTable("NotesDetailsNonCurrentInvestmentFY12", 18, 2, 17, 11, 56, 2)

                        Sheet = excel.Sheets.Item("NoncurrentInvestments")
                        ImportPYDetailsOfTable("NotesDetailsNonCurrentInvestmentFY12", 60, 2, 59, 11, 98, 2)
                    End If

                Case "[200500] Notes - Current Investments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("CurrentInvestments")
                        ImportSchedule("NotesCurrentInvestmentFY12", 4)

                        Sheet = excel.Sheets.Item("CurrentInvestments")
                        ImportCYDetailsOfTable("NotesDetailsCurrentInvestmentFY12", 18, 2, 17, 11, 56, 2)

                        Sheet = excel.Sheets.Item("CurrentInvestments")
                        ImportPYDetailsOfTable("NotesDetailsCurrentInvestmentFY12", 60, 2, 59, 11, 98, 2)
                    End If

                Case "[200600] Notes - Subclassification And Notes On Liabilities And Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportSchedule("NotesSubclassificationFY12", 4)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ' This schedule imports nine table pairs from one worksheet. Each pair is
                        ' CY then PY, and every pair after the first is preceded by a reassignment
                        ' of Sheet to the same sheet.
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", 174, 2, 173, 4, 208, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", 212, 2, 211, 4, 246, 2)


                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailProducingProertiesFY12", 250, 2, 249, 8, 252, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailProducingProertiesFY12", 256, 2, 255, 8, 258, 2)


                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", 263, 2, 262, 19, 265, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", 270, 2, 269, 19, 272, 2)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-LoansAndAdvancesFY12", 276, 2, 275, 17, 295, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-LoansAndAdvancesFY12", 299, 2, 298, 17, 318, 2)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", 322, 3, 321, 13, 325, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", 329, 3, 327, 13, 332, 2)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsInventoriesFY12", 336, 3, 334, 8, 348, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsInventoriesFY12", 352, 3, 350, 8, 364, 2)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsTradeReceivablesFY12", 368, 3, 366, 13, 371, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsTradeReceivablesFY12", 375, 3, 373, 13, 378, 2)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsBankBalanceFY12", 382, 2, 381, 4, 390, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsBankBalanceFY12", 394, 2, 393, 4, 402, 2)

                        Sheet = excel.Sheets.Item("NotesOnLiabilitiesAndAssets")
                        ImportCYDetailsOfTable("NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", 406, 2, 405, 5, 414, 2)
                        ImportPYDetailsOfTable("NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", 418, 2, 417, 5, 426, 2)
                    End If

                Case "[200700] Notes - Additional Disclosures On Balance Sheet"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("DisclosuresOnBalanceSheet")
                        ImportSchedule("AdditionalDetailsBalanceSheet", 4)

                        Sheet = excel.Sheets.Item("DisclosuresOnBalanceSheet")
                        ' The MSMED table pair uses the usual seven-argument calls; the
                        ' shareholding pattern below uses the row-field-name variants instead.
                        ImportCYDetailsOfTable("NotesDetailsMSMEDFY12", 139, 2, 138, 12, 147, 2)
                        ImportPYDetailsOfTable("NotesDetailsMSMEDFY12", 154, 2, 153, 12, 163, 2)

                        Sheet = excel.Sheets.Item("DisclosuresOnBalanceSheet")
                        ' The RowFieldName variants take six arguments rather than seven. They are
                        ' used here, for defined benefit plans, for the auditor opinion table and
                        ' for the directors' report shareholding pattern.
                        ImportCYDetailsOfTableRowFieldName("AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic", 170, 3, 169, 8, 199)
                        ImportPYDetailsOfTableRowFieldName("AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic", 205, 2, 204, 8, 234)

                        Sheet = excel.Sheets.Item("DisclosuresOnBalanceSheet")
                        ImportCYDetailsOfTable("NotesAcquisitionDisposalInvestmentsFY12", 238, 2, 237, 8, 252, 2)
                        ImportPYDetailsOfTable("NotesAcquisitionDisposalInvestmentsFY12", 256, 2, 255, 8, 270, 2)

                    End If

                Case "[200800] Notes - Disclosure Of Accounting Policies, Changes In Accounting Policies And Estimates"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("DisclosureOfAccountingPolicies")
                        ImportSchedule("NotesChangesInAccountingPolicies", 4)
                    End If

                Case "[200900] Notes - Events Occurring After Balance Sheet Date"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("EventsAfterBalanceSheetDate")
                        ImportSchedule("NotesEventsOccuringAfterBalanceSheetDate", 4)
                    End If

                Case "[201000] Notes - Tangible Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("TangibleAssets")
                        ImportSchedule("NotesTangibleAssetsFY12", 4)

                        Sheet = excel.Sheets.Item("TangibleAssets")
                        'CY First 
                        ImportCYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", 17, 6, 16, 31, 3, 86)
                        'PY 
                        ImportPYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", 92, 6, 91, 31, 3, 161)

                        Sheet = excel.Sheets.Item("TangibleAssets")
                        'CY First 
                        ImportCYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", 166, 5, 165, 20, 3, 237)
                        'PY 
                        ImportPYTangibleORInTangibleAsset("Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", 242, 5, 241, 20, 3, 313)

                    End If

                Case "[201100] Notes - Intangible Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("IntangibleAssets")
                        ImportSchedule("NotesIntangibleAssets", 4)

                        Sheet = excel.Sheets.Item("IntangibleAssets")

                        'CY First Table 
                        ImportCYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", 19, 6, 18, 36, 2, 63)
                        'PY First Table  
                        ImportPYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", 69, 6, 68, 36, 2, 113)

                        Sheet = excel.Sheets.Item("IntangibleAssets")

                        'CY2 second Table 
                        ImportCYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", 117, 5, 116, 14, 2, 162)
                        'PY 2 
                        ImportPYTangibleORInTangibleAsset("Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", 166, 5, 165, 14, 2, 211)

                        Sheet = excel.Sheets.Item("IntangibleAssets")
                        'CY 3 
                        ImportCYInformationOnMaterialIndividualIntangibleAssets("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", 216, 4, 215, 6, 237, 2)
                        'PY 3
                        ImportPYInformationOnMaterialIndividualIntangibleAssets("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", 243, 4, 242, 6, 264, 2)

                    End If

                Case "[201200] Notes - Employee Benefits"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("EmployeeBenefits")
                        ImportSchedule("NotesEmployeeBenefits", 4)
                        Sheet = excel.Sheets.Item("EmployeeBenefits")
                        ' Defined benefit plans combine the flat schedule with a row-field-name
                        ' table pair. The CY call spans 28 to 133 and the PY call 139 to 244 in
                        ' its first and last numbers.
                        ImportCYDetailsOfTableRowFieldName("NotesOfDefinedBenefitPlansFY12", 28, 3, 27, 5, 133)
                        ImportPYDetailsOfTableRowFieldName("NotesOfDefinedBenefitPlansFY12", 139, 3, 138, 5, 244)
                    End If

                Case "[201300] Notes - Segments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Segments")
                        ImportSchedule("NotesSegmentReporting", 4)
                        ' Segments has four table pairs on one worksheet. Sheet is reassigned to
                        ' it before each pair.
                        Sheet = excel.Sheets.Item("Segments")
                        'CY1  
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", 21, 3, 20, 21, 43, 2)
                        'PY1 
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", 47, 3, 46, 21, 69, 2)

                        Sheet = excel.Sheets.Item("Segments")
                        'CY2 
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", 74, 2, 72, 21, 96, 2)
                        'PY2 
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", 101, 2, 99, 21, 123, 2)

                        Sheet = excel.Sheets.Item("Segments")
                        'CY3 
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", 127, 2, 126, 3, 136, 2)
                        'PY3 
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", 140, 2, 139, 3, 149, 2)

                        Sheet = excel.Sheets.Item("Segments")
                        'CY4  
                        ImportCYDetailsOfTable("Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", 153, 2, 152, 6, 167, 2)
                        'PY4 
                        ImportPYDetailsOfTable("Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", 171, 2, 170, 6, 185, 2)

                    End If

                Case "[201400] Notes - Leases"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Leases")
                        ImportSchedule("NotesLeases", 4)

                        Sheet = excel.Sheets.Item("Leases")
                        'CY1  
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", 51, 3, 50, 5, 54, 2)
                        'PY1 
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", 59, 3, 58, 5, 62, 2)

                        Sheet = excel.Sheets.Item("Leases")
                        'CY2 
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", 51, 6, 50, 6, 54, 2)
                        'PY2 
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", 59, 6, 58, 6, 62, 2)

                        Sheet = excel.Sheets.Item("Leases")
                        'CY3  
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", 51, 7, 50, 9, 54, 2)
                        'PY3 
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", 59, 7, 58, 9, 62, 2)

                        Sheet = excel.Sheets.Item("Leases")
                        'CY4  
                        ImportCYDetailsOfTable("Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", 51, 10, 50, 10, 54, 2)
                        'PY4 
                        ImportPYDetailsOfTable("Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", 59, 10, 58, 10, 64, 2)

                    End If

                Case "[201500] Notes - Impairment"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Impairment")
                        ImportSchedule("NotesImpairmentAssets", 4)

                        Sheet = excel.Sheets.Item("Impairment")
                        'CY1  
                        ImportCYDetailsOfTable("DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", 20, 3, 19, 8, 22, 2)
                        'PY1 
                        ImportPYDetailsOfTable("DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", 27, 3, 26, 8, 29, 2)

                        Sheet = excel.Sheets.Item("Impairment")
                        'CY2 
                        ImportCYDetailsOfTable("DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", 34, 3, 33, 6, 54, 2)
                        'PY2 
                        ImportPYDetailsOfTable("DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", 59, 3, 58, 6, 79, 2)

                        Sheet = excel.Sheets.Item("Impairment")
                        'CY3  
                        ImportCYDetailsOfTable("DetailsOfImpairmentLossRecognisedOrReversedFY12", 83, 2, 82, 14, 100, 2)
                        'PY3 
                        ImportPYDetailsOfTable("DetailsOfImpairmentLossRecognisedOrReversedFY12", 104, 2, 103, 14, 121, 2)

                    End If

                Case "[201600] Notes - Related Party"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("RelatedParty")
                        ImportSchedule("NotesRelatedParty", 4)

                        Sheet = excel.Sheets.Item("RelatedParty")
                        'CY1  
                        ImportCYDetailsOfTable("NotesDetailsOfRelatedPartyFY12", 13, 2, 12, 10, 39, 2)
                        'PY1 
                        Sheet = excel.Sheets.Item("RelatedParty")
                        ImportPYDetailsOfTable("NotesDetailsOfRelatedPartyFY12", 43, 2, 42, 10, 69, 2)
                    End If

                Case "[201700] Notes - Government Grants"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("GovernmentGrants")
                        ImportSchedule("NotesGovernmentGrantAndSubsidies", 4)
                    End If

                Case "[201800] Notes - Borrowing Cost"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("BorrowingCost")
                        ImportSchedule("NotesBorrowingCostFY12", 4)
                    End If

                Case "[201900] Notes - Income Taxes"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("IncomeTaxes")
                        ImportSchedule("NotesProvisionsAndContingencies", 4)
                    End If

                Case "[202000] Notes - Discontinuing Operations"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("DiscontinuingOperations")
                        ImportSchedule("NotesDiscontinuingOperations", 4)

                        Sheet = excel.Sheets.Item("DiscontinuingOperations")
                        'CY1  
                        ImportCYDetailsOfTable("NotesDODiscloserFY12", 11, 2, 10, 27, 30, 2)
                        'PY1 
                        Sheet = excel.Sheets.Item("DiscontinuingOperations")
                        ImportPYDetailsOfTable("NotesDODiscloserFY12", 36, 2, 35, 27, 55, 2)
                    End If

                Case "[202100] Notes - Other Provisions, Contingent Liabilities And Contingent Assets"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then

                        Sheet = excel.Sheets.Item("OtherProvisions")
                        ImportSchedule("NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12", 4)
                        Sheet = excel.Sheets.Item("OtherProvisions")
                        'CY1  
                        ImportCYDetailsOfTable("NotesOtherProvisionDiscloserFY12", 17, 3, 16, 15, 25, 2)
                        'PY1 
                        ImportPYDetailsOfTable("NotesOtherProvisionDiscloserFY12", 31, 3, 30, 15, 39, 2)

                        Sheet = excel.Sheets.Item("OtherProvisions")
                        'CY2  
                        ImportCYDetailsOfTable("NotesOtherProvisionContingentLiabilitiesFY12", 43, 3, 42, 7, 76, 2)
                        'PY2 
                        ImportPYDetailsOfTable("NotesOtherProvisionContingentLiabilitiesFY12", 80, 3, 79, 7, 113, 2)
                    End If

                Case "[202200] Notes - Effects Of Changes In Foreign Exchange Rates"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("ForeignExchangeRates")
                        ImportSchedule("NotesForeignExchangeTransactions", 4)
                    End If

                Case "[202300] Notes - Amalgamation"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Amalgamation")
                        ImportSchedule("NotesAmalgamationFY12", 4)

                        Sheet = excel.Sheets.Item("Amalgamation")
                        ' Only a CY table is imported for amalgamation. No PY routine is called,
                        ' so this handler does not read previous-year data for this table.
                        ImportCYDetailsOfTable("NotesAmalgamationDiscloserFY12", 11, 2, 10, 19, 36, 2)
                    End If

                Case "[202400] Notes - Investments In Associates"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("InvestmentsInAssociates")
                        ' No ImportSchedule call is made for this schedule; it imports three CY
                        ' tables only. Here the second and last numbers are 1, where most note
                        ' tables pass 2.
                        ImportCYDetailsOfTable("NotesInvestmentInAssociatesDisclosureFY12", 4, 1, 3, 31, 32, 1)

                        Sheet = excel.Sheets.Item("InvestmentsInAssociates")
                        'CY1  
                        ImportCYDetailsOfTable("NotesInvestmentInAssociatesCommence2015", 37, 1, 36, 6, 66, 1)
                        'CY2 
                        ImportCYDetailsOfTable("NotesInvestmentInAssociatesLiquidated2015", 70, 1, 69, 6, 98, 1)
                    End If

                Case "[202500] Notes - Financial Reporting Of Interests In Joint Ventures"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("InterestsInJointVentures")
                        ImportSchedule("NotesFinancialReportingofInterestsinJointVenturesFY12", 4)

                        Sheet = excel.Sheets.Item("InterestsInJointVentures")
                        ImportCYDetailsOfTable("NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12", 31, 2, 30, 19, 58, 2)

                        'CY1  
                        ImportCYDetailsOfTable("NotesFinancialReportingofInterestsinJointVenturesCommence2015", 62, 2, 61, 7, 89, 2)
                        'CY2 
                        ImportCYDetailsOfTable("NotesFinancialReportingofInterestsinJointVenturesLiquidated2015", 93, 2, 92, 7, 120, 2)
                    End If

                Case "[202600] Notes - Consolidated Financial Statements"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("ConsolidatedFinancialStatements")
                        ImportSchedule("NotesConsolidatedFinancialStatementsFY12", 4)

                        Sheet = excel.Sheets.Item("ConsolidatedFinancialStatements")
                        ImportCYDetailsOfTable("NotesConsolidatedFinancialStatementsDiscloserFY12", 17, 2, 16, 10, 42, 2)

                        ' Also runs without a new assignment and uses the
                        ' ConsolidatedFinancialStatements sheet set before the previous call.
                        ImportCYDetailsOfTable("NotesConsolidatedFinancialStatementsAddInfo", 46, 2, 45, 7, 74, 2)
                    End If

                Case "[202700] Notes - Cash Flow Statements"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("CashFlowStatements")
                        ImportSchedule("NotesCashFlowStatementAndBalance", 4)
                    End If

                Case "[202800] Notes - Subsidiary Information"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("SubsidiaryInformation")
                        'CY1  
                        ImportCYDetailsOfTable("NotesSubsidiaryInformationDiscloser2015", 4, 1, 3, 26, 34, 1)
                        Sheet = excel.Sheets.Item("SubsidiaryInformation")
                        'CY2 
                        ImportCYDetailsOfTable("NotesSubsidiaryInformationCommence2015", 38, 1, 37, 6, 66, 1)
                        'CY3 
                        ImportCYDetailsOfTable("NotesSubsidiaryInformationLiquidated2015", 69, 1, 68, 6, 97, 1)
                    End If

                Case "[300100] Notes - Revenue"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Revenue")
                        ImportSchedule("NotesRevenueFY12", 4)
                    End If

                Case "[300200] Notes - Construction Contracts"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("ConstructionContracts")
                        ImportSchedule("NotesConstructionContractsFY12", 4)
                    End If

                Case "[300300] Notes - Earnings Per Share"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("EarningsPerShare")
                        ImportSchedule("NotesEarningPerShare", 4)
                    End If

                Case "[300400] Notes - Employee Share-Based Payments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("EmployeeSharebasedPayments")
                        ImportSchedule("NotesEmployeeSharebasedPaymentsFY12", 4)

                        Sheet = excel.Sheets.Item("EmployeeSharebasedPayments")

                        ' Three table pairs follow the flat schedule, each imported CY then PY
                        ' from the EmployeeSharebasedPayments sheet.
                        ImportCYDetailsOfTable("DisclosureOfTermsAndConditionsFY12", 50, 2, 49, 9, 79, 2)
                        ImportPYDetailsOfTable("DisclosureOfTermsAndConditionsFY12", 84, 2, 83, 9, 113, 2)

                        Sheet = excel.Sheets.Item("EmployeeSharebasedPayments")
                        ImportCYDetailsOfTable("DisclosureOfNumberAndWeightedAverageExerciseFY12", 117, 2, 116, 4, 123, 2)
                        ImportPYDetailsOfTable("DisclosureOfNumberAndWeightedAverageExerciseFY12", 127, 2, 126, 4, 133, 2)

                        Sheet = excel.Sheets.Item("EmployeeSharebasedPayments")
                        ImportCYDetailsOfTable("DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", 137, 2, 136, 3, 166, 2)
                        ImportPYDetailsOfTable("DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", 170, 2, 169, 3, 199, 2)

                    End If

                Case "[300500] Notes - Subclassification And Notes On Income And Expenses"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("SubClassificationIncomeExpense")
                        ' This schedule passes 5 as the second argument, where most notes pass 4.
                        ImportSchedule("NotesSubclassificationAndNotesOnIncomeAndExpensesFY12", 5)
                    End If

                Case "[300600] Notes - Additional Information Statement Of Profit And Loss"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")
                        ImportSchedule("AdditionalDetailsIncomeStatement", 4)

                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")

                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", 204, 2, 203, 4, 224, 2)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", 228, 2, 227, 4, 248, 2)

                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", 252, 2, 251, 4, 272, 2)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", 276, 2, 275, 4, 296, 2)

                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")
                        ' In this pair the PY call's first and fifth numbers (405, 506) are each
                        ' 105 larger than the CY call's (300, 401).
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", 300, 2, 299, 6, 401, 2)
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", 405, 2, 404, 6, 506, 2)

                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")
                        'CY2 
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfWorkInProgressFY12", 510, 2, 509, 4, 530, 2)
                        'PY2 
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfWorkInProgressFY12", 534, 2, 533, 4, 554, 2)

                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")
                        'CY3 
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", 558, 2, 557, 5, 608, 2)
                        'PY3 
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", 612, 2, 611, 5, 662, 2)

                        Sheet = excel.Sheets.Item("AdditionalInfoStatementOfPL")
                        'CY4 
                        ImportCYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 666, 2, 665, 5, 690, 2)
                        'PY4 
                        ImportPYDetailsOfTable("NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 694, 2, 693, 5, 718, 2)

                    End If

                Case "[300700] Notes - Director Remuneration And Other Information"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("DirectorRemuerationAndOtherInfo")

                        ImportCYDetailsOfTable("NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015", 3, 1, 2, 19, 0, 1)
                    End If

                Case "[300800] Notes - Disclosures Pertaining To Real Estate Enterprises"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("PertainingToRealEstateEnter")
                        ImportSchedule("NotesDisclosurespertainingtorealestateFY12", 4)
                    End If

                Case "[300900] Notes - Financial Instruments"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("FinancialInstruments")
                        ImportSchedule("NotesFinancialinstrumentsFY12", 4)
                    End If

                Case "[301000] Notes - Corporate social responsibility"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("CorporateSocialResponsibility")
                        ImportSchedule("NotesCorporateSocialResponsibility", 4)

                        ' Neither pair reassigns Sheet. Both use the CorporateSocialResponsibility
                        ' worksheet assigned before the flat schedule import.
                        ImportCYDetailsOfTable("NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable", 35, 2, 34, 13, 59, 2)
                        ImportPYDetailsOfTable("NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable", 63, 2, 62, 13, 87, 2)

                        ImportCYDetailsOfTable("NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears", 91, 2, 90, 5, 93, 2)
                        ImportPYDetailsOfTable("NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears", 97, 2, 96, 5, 99, 2)
                    End If

                Case "[400200] Disclosures - Auditors Report"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("Auditors report")
                        ' The auditors' report schedule passes 3 as the second argument, then
                        ' imports a row-field-name table and a seven-argument table, both CY only.
                        ImportSchedule("DisclosuresAuditorsReport", 3)

                        Sheet = excel.Sheets.Item("Auditors report")
                        ImportCYDetailsOfTableRowFieldName("DetailsAuditorOpinionFY12", 14, 3, 13, 6, 38)

                        Sheet = excel.Sheets.Item("Auditors report")
                        ImportCYDetailsOfTable("DetailsAuditorFY12", 41, 2, 40, 11, 60, 2)
                    End If

                Case "[400300] Disclosures - Signatories Of Balance Sheet"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then

                        Sheet = excel.Sheets.Item("Disclosures - Signatories Of BS")

                        ' Signatories have three dedicated routines (company secretary, director,
                        ' manager), each passed 5. All three run after a single Sheet assignment,
                        ' and no ImportSchedule call is made for this schedule.
                        ImportCompanySecretory("Signatory Company Secretary", 5)
                        ImportDirector("Signatory Director", 5)
                        ImportManager("Signatory Manager", 5)
                    End If

                Case "[400400] Disclosures - Directors Report"

                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ' After the flat schedule, the directors' report imports sixteen CY-only
                        ' tables and one row-field-name table. Sheet is reassigned to the
                        ' DirectorsReport worksheet before each one.
                        ImportSchedule("DisclosuresDirectorReport", 4)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis", 133, 2, 132, 8, 152, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis", 156, 2, 155, 7, 175, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities", 180, 2, 179, 6, 199, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies", 203, 2, 202, 9, 222, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTableRowFieldName("DisclosuresDirectorReport-DetailsOfShareholdingPattern", 252, 3, 252, 37, 261)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters", 281, 2, 280, 9, 300, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding", 327, 2, 326, 10, 346, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders", 373, 2, 372, 11, 392, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel", 419, 2, 418, 10, 438, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany", 465, 2, 464, 13, 468, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence", 479, 2, 479, 13, 498, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport", 502, 2, 501, 3, 521, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport", 525, 2, 524, 3, 544, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration", 548, 2, 547, 4, 567, 2)


                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12", 572, 2, 571, 28, 591, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12", 595, 2, 594, 8, 614, 2)

                        Sheet = excel.Sheets.Item("DirectorsReport")
                        ImportCYDetailsOfTable("DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport", 618, 2, 617, 7, 637, 2)

                    End If

                Case "[400500] Disclosures - Secretarial Audit Report"
                    If sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                        Sheet = excel.Sheets.Item("SecretarialAuditReport")
                        ImportSchedule("SecretarialAuditReport", 4)

                        Sheet = excel.Sheets.Item("SecretarialAuditReport")
                        ' The secretarial audit report imports its flat schedule and one CY-only
                        ' signatories table from the same worksheet.
                        ImportCYDetailsOfTable("SecretarialAuditReport-SignatoriesOfSecretarialAuditReport", 10, 2, 9, 10, 30, 2)

                    End If
            End Select

            ' A status is written only for ticked rows. On success the row shows "successfully"
            ' and its tick is cleared, so a second click skips it. On failure the tick stays, so
            ' the next click retries the row. Unticked rows keep whatever status they already had.
            If blnUploadStatus = True And sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                sprSchedule_Sheet1.Cells(i, 2).Text = "successfully"
                sprSchedule_Sheet1.Cells(i, 0).Value = False
            ElseIf blnUploadStatus = False And sprSchedule_Sheet1.Cells(i, 0).Value = True Then
                sprSchedule_Sheet1.Cells(i, 2).Text = "Failed"
            End If
        Next

        ' Shown once every row has been processed, whether or not any row failed. The per-row
        ' results are in column 2 of the grid.
        MsgBox("Import Process Completed", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

        ' Normal cleanup: the workbook is closed without saving, Excel is quit, and then the
        ' references are passed to releaseObject.
        wb.Saved = True
        wb.Close()
        excel.Quit()
        releaseObject(excel)
        releaseObject(wb)
        releaseObject(Sheet)
        Catch
            ' Reached on any exception from Open onward. The workbook is closed only if Open had
            ' assigned it.
            If wb IsNot Nothing Then
                wb.Saved = True
                wb.Close()
            End If
            ' Excel is quit on every failure path, including failures from Open when no workbook
            ' was assigned.
            excel.Quit()
            releaseObject(excel)
            ' These guards rely on the resets before the Try: wb and Sheet are still Nothing if
            ' the failure happened before they were assigned.
            If wb IsNot Nothing Then releaseObject(wb)
            If Sheet IsNot Nothing Then releaseObject(Sheet)
            ' Throw with no argument rethrows the original exception after cleanup, so the caller
            ' still sees the failure. Rows finished before the exception keep their new statuses;
            ' the failing row and every later row are left unchanged.
            Throw
        End Try
    End Sub

End Class
