' Imports a workbook of cost-audit schedules from Excel, one schedule for each ticked row of the
' sprSchedule_Sheet1 grid. The click handler opens the chosen file in a new Excel instance and
' accepts it only when it has 23 sheets. It then walks the grid: each row's title selects a named
' worksheet, which is stored in the shared Sheet field, and one of three import helpers is called
' with a target name and numeric layout arguments. Each helper's Boolean result is written back to
' the grid as a status text. On every path the workbook is closed and Excel quit, through the L47
' cleanup, the template-mismatch branch or CloseWorkbookAndExcel.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

#Region "Private Variables"
#End Region

#Region "Declarations"
#End Region

    Private Sub btnImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportExcel.Click
        On Error GoTo L48
        ' Only an empty path is rejected here. A path to a missing or unreadable file passes this
        ' check, makes Workbooks.Open raise an error, and is handled at L48.
        If txtPath.Text = "" Then
            MessageBox.Show("Select Excel Sheet from Browse Button.", "GalreRen XBRL", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' blnApplicableSchedule is not set in this handler, so it must already be True before the
        ' click.
        If blnApplicableSchedule = False Then
            MessageBox.Show("Select Applicable Schedule from List.", "GalreRen XBRL", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' A fresh Excel instance is started on every click. It is kept in the shared excel field
        ' so that the L47 cleanup, the mismatch branch and CloseWorkbookAndExcel can all reach it.
        excel = New Microsoft.Office.Interop.Excel.ApplicationClass
        wb = excel.Workbooks.Open(txtPath.Text)
        ' Activating the workbook makes excel.Sheets, which refers to the active workbook, resolve
        ' to the file just opened.
        wb.Activate()
        ' The template is recognised by sheet count alone. A 23-sheet workbook whose sheet names
        ' differ passes this test and fails later at Sheets.Item, which jumps to L48.
        If excel.Sheets.Count = 23 Then
            ' NonEmptyRowCount of 22 gives indices 0 to 21. An empty grid gives -1, so the loop
            ' body never runs and the completion message is still shown.
            Dim intRows As Int16 = sprSchedule_Sheet1.NonEmptyRowCount - 1
            For intReportRowIndex As Int16 = 0 To intRows Step 1
                ' Reset for each row so a result never carries over from an earlier row. A ticked
                ' row whose title matches no Case therefore keeps False and is marked Failed.
                blnUploadStatus = False
                ' The grid holds the tick in column 0, the schedule title in column 1 and the
                ' status text in column 2. Titles are compared after trimming surrounding spaces.
                Select Case sprSchedule_Sheet1.Cells(intReportRowIndex, 1).Text.Trim
                    Case "[100100] Disclosure Of General Information About Company"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            ' Sheet is assigned before every helper call, because the helpers
                            ' receive no worksheet argument. Keep this order when adding a
                            ' schedule.
                            Sheet = CType(excel.Sheets.Item("100100  General information"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportScheduleXBRLCOST("Cost - GeneralInfo", 4)
                        End If
                    Case "[100300] Cost audit report (Form-II)"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100300 Cost Audit Report-II"), Microsoft.Office.Interop.Excel.Worksheet)
                            ' Row-field schedules go through
                            ' ImportCYDetailsOfTableRowFieldNameXBRLCOST with five numbers.
                            ' Single-block schedules use ImportScheduleXBRLCOST with one number,
                            ' and tabular detail schedules use ImportCYDetailsOfTableXBRLCOST with
                            ' six.
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - CostAuditReport2015", 3, 3, 1, 4, 31)
                        End If
                    Case "[100300a] General Details of Cost Auditor for Period Prior to 01-APR-2014"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100300a Cost Auditor for 1-4-14"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - CostAuditReportBeforeApril2014", 3, 3, 1, 4, 32)
                        End If
                    Case "[100310] Cost accounting policy"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100310 Cost Accounting Policy"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportScheduleXBRLCOST("Cost - AccountingPolicy", 4)
                        End If
                    Case "[100320] Product or activity group"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100320Product or Activity Group"), Microsoft.Office.Interop.Excel.Worksheet)
                            ' This schedule runs two imports from the same worksheet. The first
                            ' result is held only in this local, so the row's status reflects the
                            ' second, tabular import alone.
                            Dim blnTextBlockRow As Boolean = ImportScheduleXBRLCOST("Cost - ProductOrActivityGroup", 4)
                        End If
                        ' The tick is read again, so both imports depend on the same column 0
                        ' value.
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100320Product or Activity Group"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - ProductOrActivityGroupDetails2015", 19, 2, 17, 12, 0, 2)
                        End If
                    Case "[100330] Quantitative information of product or activity group"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100330 Quantitative info."), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", 4, 3, 1, 5, 37)
                        End If
                    Case "[100340] Abridged cost statement of product or activity group"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100340 Abridged cost statement"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015", 4, 3, 1, 5, 81)
                        End If
                    Case "[100340a] Abridged cost statement-Details of material consumed"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100340a ACS-Details of material"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015", 4, 2, 1, 11, 0, 1)
                        End If
                    Case "[100340b] Abridged cost statement-Details of utilities"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100340b ACS-Detail of utilities"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - AbridgedCostStatementDetailsOfUtilities2015", 4, 2, 1, 10, 0, 1)
                        End If
                    Case "[100340c] Abridged cost statement-Details of industry specific operating expenses"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100340c ACS-Details of Ind. Exp"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015", 4, 2, 1, 7, 0, 1)
                        End If
                    Case "[100341] Quantitative information of service"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100341 Quanti. info service"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - QuantitativeInformationofServiceDetails2015", 4, 3, 1, 5, 23)
                        End If
                    Case "[100342] Abridged cost statement of service"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100342 ACS of service"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015", 4, 3, 1, 5, 68)
                        End If
                    Case "[100342a] Abridged cost statement-Details of material consumed"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100342a ACS-Detail of mat. cons"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015", 4, 2, 1, 11, 0, 1)
                        End If
                    Case "[100342b] Abridged cost statement-Details of utilities"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100342b ACS-Detail of utilities"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - AbridgedCostStatementDetailsOfUtilitiesService2015", 4, 2, 1, 10, 0, 1)
                        End If
                    Case "[100342c] Abridged cost statement-Details of industry specific operating expenses"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100342c ACS-Detail of ind. exp."), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015", 4, 2, 1, 7, 0, 1)
                        End If
                    Case "[100350] Operating ratio analysis of product or activity group"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100350 Profitability State."), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - ProfitabilityOfProductOrService2015", 4, 3, 1, 5, 13)
                        End If
                    Case "[100360] Profit reconciliation"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100360 Profit Reconciliation"), Microsoft.Office.Interop.Excel.Worksheet)
                            ' The result is stored in blnUploadStatus, so a ticked row is marked
                            ' by what the call returns.
                            blnUploadStatus = ImportScheduleXBRLCOST("Cost - ProfitReconciliation", 4)

                        End If
                    Case "[100360a] Profit reconciliation-Details of incomes not considered"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100360a PR-Details of Income"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - ProfitReconciliationDetailsOfIncomesNotConsidered", 3, 1, 1, 2, 0, 1)
                        End If
                    Case "[100360b] Profit reconciliation-Details of expenses not considered"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100360b PR-Details of expenses"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails", 3, 1, 1, 2, 0, 1)
                        End If
                    Case "[100370] Value addition and distribution of earnings"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100370 Add and Distribu of Earn"), Microsoft.Office.Interop.Excel.Worksheet)
                            ' The result is stored in blnUploadStatus for this row.
                            blnUploadStatus = ImportScheduleXBRLCOST("Cost - ValueAdditionandDistributionofEarnings", 4)
                        End If
                    Case "[100400] Financial position and ratio analysis"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100400 Fin Posi And Ratio Analy"), Microsoft.Office.Interop.Excel.Worksheet)
                            ' The result is stored in blnUploadStatus for this row.
                            blnUploadStatus = ImportScheduleXBRLCOST("Cost - FinancialPositionandRatioAnalysis", 4)
                        End If
                    Case "[100410] Related party transactions"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100410 Related Party Trans"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableXBRLCOST("Cost - RelatedPartyTransactions2015", 5, 1, 4, 15, 0, 1)
                        End If
                    Case "[100420] Reconciliation of indirect taxes"
                        If sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                            Sheet = CType(excel.Sheets.Item("100420 Reco. of indirect taxes"), Microsoft.Office.Interop.Excel.Worksheet)
                            blnUploadStatus = ImportCYDetailsOfTableRowFieldNameXBRLCOST("Cost - ReconciliationOfIndirectTaxesDetails", 4, 3, 1, 7, 25)
                        End If
                End Select

                ' A success writes "successfully" and clears the tick, so the next click skips
                ' that schedule. A failure keeps the tick, so a retry repeats only the failed
                ' rows. Unticked rows are left unchanged.
                If blnUploadStatus = True And sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                    sprSchedule_Sheet1.Cells(intReportRowIndex, 2).Text = "successfully"
                    sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = False
                ElseIf blnUploadStatus = False And sprSchedule_Sheet1.Cells(intReportRowIndex, 0).Value = True Then
                    sprSchedule_Sheet1.Cells(intReportRowIndex, 2).Text = "Failed"
                End If
            Next
        Else
            ' The mismatch branch closes the workbook and releases objects itself, then exits
            ' before the completion message. Sheet has not been assigned in this call when it is
            ' released here.
            MsgBox("Excel Template that you are importing is not matching with the Template provided. Please send your file to support@vendor.example for confirmation.", MsgBoxStyle.Information)
            ' Setting Saved to True before Close keeps Excel from asking whether to save the
            ' workbook.
            wb.Saved = True
            wb.Close()
            excel.Quit()
            releaseObject(excel)
            releaseObject(wb)
            releaseObject(Sheet)
            Exit Sub
        End If
        ' Reached only when the grid walk ends without a runtime error. Execution then falls
        ' through into the L47 cleanup.
        MsgBox("Import Process Completed", MsgBoxStyle.Information)
L47:
        ' Resume Next lets every cleanup step run even if an earlier one fails, for example when
        ' the workbook is already closed.
        On Error Resume Next
        wb.Saved = True
        wb.Close()
        excel.Quit()
        ' The order is excel, then wb, then Sheet, the same as in the mismatch branch.
        releaseObject(excel)
        releaseObject(wb)
        releaseObject(Sheet)
        ' Exit Sub stops the normal path from falling into the L48 handler below.
        Exit Sub
L48:
        ' For this one error code, the handler closes the workbook, quits Excel, drops the sheet
        ' and Excel references and forces a collection. It then leaves the sub without running L47.
        If Err.Number = -2146827284 Then
            CloseWorkbookAndExcel()
            Sheet = Nothing
            excel = Nothing
            System.GC.Collect()
        Else
            LogError(Err.Description, "frmImportFromExcell - btnImportExcel")
            Resume L47
        End If
    End Sub 'btnImportExcel_Click

    ''' <summary>
    ''' Closes the workbook and quits Excel without letting a failure in one step block the other.
    ''' Both steps read the shared wb and excel fields.
    ''' </summary>
    Private Sub CloseWorkbookAndExcel()
        Try
            ' Saved is set first so that Close does not prompt to save. An exception here, such as
            ' a workbook that was never opened, is swallowed.
            wb.Saved = True
            wb.Close()
        Catch ex As Exception
        End Try
        ' Quit sits in its own Try so Excel is still asked to exit when closing the workbook has
        ' thrown.
        Try
            excel.Quit()
        Catch ex As Exception
        End Try
    End Sub

End Class
