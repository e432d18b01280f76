' Opens a detail editor for a clicked row of the disclosure grid, and saves the grid's rows for
' the current company, year and report type. A button click in the grid takes the financial year
' from the clicked column. It then shows, positions and titles the group or panel tied to the
' clicked row, clears that editor's sheet and reloads it using a bracketed key. Saving runs in one
' transaction that first deletes the stored rows and then inserts one row for each non-grey grid
' row. The blnDataChange flag links save and close: a successful save clears it, and closing
' offers to save while it is still set and the Save button is enabled.
Imports System.Data.SqlClient
Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for any button cell in the disclosure grid. The column decides which year the detail
    ''' shows, and the row decides which detail editor opens. DiscloserFY is a form-level field, so
    ''' the year chosen here is the one passed to the loader and shown in the title.
    ''' </summary>
    Private Sub SprDisclosure_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDisclosure.ButtonClicked
        ' Column 1 gives the current year and column 2 the previous year. A button in any other
        ' column leaves DiscloserFY at whatever the last click set.
        Select Case e.Column
            Case 1
                DiscloserFY = DRALETIX.strFY
            Case 2
                DiscloserFY = DRALETIX.strPreviousYear
        End Select

        ' Each listed row number is tied to one editor, and a row not listed opens nothing. Every
        ' editor case keeps the same order: show it, bring it above the other overlapping editors,
        ' set its bounds and title, clear its sheet, then load. This way the sheet is empty before
        ' the loader writes into it.
        Select Case e.Row
            Case 14
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Visible = True
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.BringToFront()
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Left = 8
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Top = 179
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Width = 974
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Height = 454
                ' The title carries the chosen year, so a click in column 2 shows the previous
                ' year value here.
                grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Text = "Details of Contracts/Arrangements/Transactions not at arm's length basis : FY - " + DiscloserFY
                ClearSpread(sprContractArrangementTransactions_Sheet1)
                ' The bracketed string is the key the loader works from, and the year selects
                ' which stored year is read. Every generic loader call in this method passes -1 as
                ' its last argument.
                LoadHorizontalSpreadDetailsWithHeader(sprContractArrangementTransactions_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis]", -1)
            Case 17
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Visible = True
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.BringToFront()
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Left = 2
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Top = 145
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Width = 1000
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Height = 430
                grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Text = "Details of Material Contracts/Arrangements/Transactions at arm's length basis : FY -" + DiscloserFY
                ClearSpread(sprMaterialContractTransactions_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprMaterialContractTransactions_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis]", -1)
            Case 22
                grpDetailsOfPrincipalBusinessActivities.Visible = True
                grpDetailsOfPrincipalBusinessActivities.BringToFront()
                grpDetailsOfPrincipalBusinessActivities.Left = 2
                grpDetailsOfPrincipalBusinessActivities.Top = 145
                grpDetailsOfPrincipalBusinessActivities.Width = 808
                grpDetailsOfPrincipalBusinessActivities.Height = 397
                grpDetailsOfPrincipalBusinessActivities.Text = "Details of Principal Business Activities : FY -" + DiscloserFY
                ClearSpread(sprPrincipalBusinessActivities_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprPrincipalBusinessActivities_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities]", -1)
            Case 24
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Visible = True
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.BringToFront()
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Left = 2
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Top = 145
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Width = 939
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Height = 372
                grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Text = "Particulars of Holding, Subsidiary and Associate Companies - FY : " + DiscloserFY
                ClearSpread(sprParticularsOfHoldingSubsidiary_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprParticularsOfHoldingSubsidiary_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies]", -1)

            Case 26
                grpDetailsOfShareholdingPattern.Visible = True
                grpDetailsOfShareholdingPattern.BringToFront()
                grpDetailsOfShareholdingPattern.Left = 2
                grpDetailsOfShareholdingPattern.Top = 145
                grpDetailsOfShareholdingPattern.Width = 999
                grpDetailsOfShareholdingPattern.Height = 487
                grpDetailsOfShareholdingPattern.Text = "Details of Shareholding Pattern - FY :" + DiscloserFY
                ClearSpread(sprShareholdingPattern_Sheet1)
                ' The shareholding pattern is the one editor here that is not filled by the
                ' generic horizontal loader. Unlike the other cases, it is given no year and no
                ' key.
                LoadShareHoldingPattern()
            Case 28
                grpDetailsOfShareholdingOfPromoters.Visible = True
                grpDetailsOfShareholdingOfPromoters.BringToFront()
                grpDetailsOfShareholdingOfPromoters.Left = 2
                grpDetailsOfShareholdingOfPromoters.Top = 145
                grpDetailsOfShareholdingOfPromoters.Width = 894
                grpDetailsOfShareholdingOfPromoters.Height = 404
                grpDetailsOfShareholdingOfPromoters.Text = "Details of Shareholding of Promoters - FY :" + DiscloserFY
                ClearSpread(sprDetailsOfShareholdingOfPromoters_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfShareholdingOfPromoters_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters]", -1)
            Case 31
                grpDetailsOfChangeInPromotersShareholding.Visible = True
                grpDetailsOfChangeInPromotersShareholding.BringToFront()
                grpDetailsOfChangeInPromotersShareholding.Left = 2
                grpDetailsOfChangeInPromotersShareholding.Top = 145
                grpDetailsOfChangeInPromotersShareholding.Width = 980
                grpDetailsOfChangeInPromotersShareholding.Height = 409
                grpDetailsOfChangeInPromotersShareholding.Text = "Details of Change in Promoters’ Shareholding - FY :" + DiscloserFY
                ClearSpread(sprChangesInPromotersShareHolding_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprChangesInPromotersShareHolding_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding]", -1)
            Case 33
                grpDetailsOfShareholdingPatternOfTop10Shareholder.Visible = True
                grpDetailsOfShareholdingPatternOfTop10Shareholder.BringToFront()
                grpDetailsOfShareholdingPatternOfTop10Shareholder.Left = 2
                grpDetailsOfShareholdingPatternOfTop10Shareholder.Top = 145
                grpDetailsOfShareholdingPatternOfTop10Shareholder.Width = 1010
                grpDetailsOfShareholdingPatternOfTop10Shareholder.Height = 375
                grpDetailsOfShareholdingPatternOfTop10Shareholder.Text = "Details of Shareholding Pattern of top 10 shareholders - FY :" + DiscloserFY
                ClearSpread(sprTop10ShareHolders_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprTop10ShareHolders_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders]", -1)
            Case 36
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Visible = True
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.BringToFront()
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Left = 2
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Top = 145
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Width = 989
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Height = 385
                grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Text = "Details of shareholding pattern of Directors and Key Managerial Personnel - FY :" + DiscloserFY
                ClearSpread(sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel]", -1)
            Case 38
                grpDetailsOfIndebtednessOfCompany.Visible = True
                grpDetailsOfIndebtednessOfCompany.BringToFront()
                grpDetailsOfIndebtednessOfCompany.Left = 2
                grpDetailsOfIndebtednessOfCompany.Top = 145
                grpDetailsOfIndebtednessOfCompany.Width = 1010
                grpDetailsOfIndebtednessOfCompany.Height = 291
                grpDetailsOfIndebtednessOfCompany.Text = "Details of indebtedness of company - FY :" + DiscloserFY
                ClearSpread(sprIndebtednessOfCompany_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprIndebtednessOfCompany_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]", -1)
            Case 40
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Visible = True
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.BringToFront()
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Left = 2
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Top = 145
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Width = 1010
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Height = 361
                grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "Details of Penalty/Punishment/Compounding of Offence - FY :" + DiscloserFY
                ClearSpread(sprPenaltyPunishment_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprPenaltyPunishment_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence]", -1)
            Case 44
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Visible = True
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.BringToFront()
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Left = 2
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Top = 145
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Width = 806
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Height = 342
                ' Unlike the other group titles, this one does not include the year, although the
                ' year is still passed to the loader below.
                grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "Details regarding auditors' qualification(s), reservation(s) adverse remark(s) in auditors' report"
                ClearSpread(sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport]", -1)
            Case 46
                grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Visible = True
                grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.BringToFront()
                grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Left = 2
                grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Top = 145
                grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Width = 788
                grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Height = 337
                ' No title is set in this case, so the group keeps whatever text it already had,
                ' and the year chosen by the click does not appear on it.
                ClearSpread(sprSecretaryInformation_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprSecretaryInformation_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport]", -1)
            Case 71
                grpDetailsOfManagerialPersonnelsRemuneration.Visible = True
                grpDetailsOfManagerialPersonnelsRemuneration.BringToFront()
                grpDetailsOfManagerialPersonnelsRemuneration.Left = 2
                grpDetailsOfManagerialPersonnelsRemuneration.Top = 145
                grpDetailsOfManagerialPersonnelsRemuneration.Width = 630
                grpDetailsOfManagerialPersonnelsRemuneration.Height = 361
                ' As in the secretarial remarks case, the title is left unchanged here.
                ClearSpread(sprManegerialPersonnelsRenumeration_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprManegerialPersonnelsRenumeration_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration]", -1)
            Case 121
                pnlCategoriesOfEmpStockOption.Visible = True
                pnlCategoriesOfEmpStockOption.BringToFront()
                pnlCategoriesOfEmpStockOption.Left = 3
                pnlCategoriesOfEmpStockOption.Top = 73
                pnlCategoriesOfEmpStockOption.Height = 444
                ' The width follows the main form rather than a fixed number. With a main form
                ' 1024 pixels wide, the panel is 1004 and its grid 984, each 20 pixels narrower
                ' than its container.
                pnlCategoriesOfEmpStockOption.Width = XBRL.frmMainForm.Width - 20
                sprRelatingToEmployeeStockOptionScheme.Width = pnlCategoriesOfEmpStockOption.Width - 20

                ' Panels show no caption, so the year is shown through this label instead of a
                ' title.
                LblFinYr.Text = DiscloserFY
                ClearSpread(sprRelatingToEmployeeStockOptionScheme_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprRelatingToEmployeeStockOptionScheme_Sheet1, DiscloserFY, "[DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12]", -1)
            Case 126
                pnlCategoryOfEmpStockPurchaseScheme.Visible = True
                pnlCategoryOfEmpStockPurchaseScheme.BringToFront()
                pnlCategoryOfEmpStockPurchaseScheme.Left = 4
                pnlCategoryOfEmpStockPurchaseScheme.Top = 71
                pnlCategoryOfEmpStockPurchaseScheme.Width = 1005
                pnlCategoryOfEmpStockPurchaseScheme.Height = 411
                ' As in the stock option case, the year goes into a label inside the panel.
                lblFinYear.Text = DiscloserFY
                ClearSpread(sprRelatingToEmployeeStockPurchaseScheme_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(sprRelatingToEmployeeStockPurchaseScheme_Sheet1, DiscloserFY, "[DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12]", -1)


            ' These rows match a case with no statements, so a button click in them opens nothing,
            ' exactly as for unlisted rows.
            Case 23, 25, 27, 37, 39

            Case 131
                ' This panel is hidden again by btnCloseDirectorDetails_Click.
                PanelDirectorReport.Visible = True
                PanelDirectorReport.BringToFront()
                PanelDirectorReport.Left = 2
                PanelDirectorReport.Top = 70
                PanelDirectorReport.Width = 1007
                PanelDirectorReport.Height = 400

                LblFY.Text = DiscloserFY
                ClearSpread(SprDirecorReport_Sheet1)
                LoadHorizontalSpreadDetailsWithHeader(SprDirecorReport_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport]", -1)

        End Select
    End Sub

    Private Sub btnCloseDirectorDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDirectorDetails.Click
        ' Hides the panel without touching its grid. The next click on that row clears and reloads
        ' the grid anyway.
        PanelDirectorReport.Visible = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The error jump covers the connection open as well. If the failure comes before
        ' BeginTransaction, trnDisclosures is still Nothing when the error path hands it to
        ' RollbackTransaction.
        On Error GoTo L1
        Dim daDisclosuresDirectorReport As SqlDataAdapter
        Dim dsDisclosuresDirectorReport As DataSet = New DataSet
        Dim dtDisclosuresDirectorReport As DataTable = New DataTable
        Dim drDisclosuresDirectorReport As DataRow
        Dim intRowindex As Integer
        Dim trnDisclosures As SqlTransaction = Nothing

        ' A closed or broken connection is replaced by a new one built from strRegConnectionString
        ' and opened. An open connection is reused as it is, and the transaction below needs it
        ' open.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The delete, the schema read and the insert all run in this one transaction, so the old
        ' rows are gone only if the new ones are committed too.
        trnDisclosures = cnDraleTix.BeginTransaction()
        ' All stored rows for this company, year and report type are removed first, which makes
        ' the save a full replacement. A row that is no longer in the grid, or is now grey, will
        ' not exist after saving.
        StrSql = "Delete From DisclosuresDirectorReport " & _
                " Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdDelete As SqlCommand = New SqlCommand(StrSql, cnDraleTix, trnDisclosures)
        cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDelete.Parameters.AddWithValue("@FY", strFY)
        cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDelete.ExecuteNonQuery()

        ' Because it runs after the delete and inside the same transaction, this query returns no
        ' rows. Its purpose is to give the table its columns, so that the rows built below match
        ' the stored schema and the command builder can derive an insert from it.
        StrSql = "Select * From DisclosuresDirectorReport " & _
                " Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        daDisclosuresDirectorReport = New SqlDataAdapter(StrSql, cnDraleTix)
        ' ADO.NET will not run a command on a connection with a pending local transaction unless
        ' the command is enlisted in that transaction. That is why the select, and later the
        ' insert, carry trnDisclosures.
        daDisclosuresDirectorReport.SelectCommand.Transaction = trnDisclosures
        daDisclosuresDirectorReport.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daDisclosuresDirectorReport.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daDisclosuresDirectorReport.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daDisclosuresDirectorReport.Fill(dsDisclosuresDirectorReport, "DisclosuresDirectorReport")
        dtDisclosuresDirectorReport = dsDisclosuresDirectorReport.Tables("DisclosuresDirectorReport")

        ' The loop covers only the first NonEmptyRowCount rows of the grid, and rows past that
        ' count are not saved.
        For intRowindex = 0 To sprDisclosure_Sheet1.NonEmptyRowCount - 1
            ' Rows whose value cell has the grey back colour 224,224,224 are skipped. For example,
            ' with five rows where the second and fourth are grey, three rows are inserted.
            If sprDisclosure_Sheet1.Cells(intRowindex, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                drDisclosuresDirectorReport = dtDisclosuresDirectorReport.NewRow()
                drDisclosuresDirectorReport("CompanyID") = intCompanyID
                ' The year saved is strFY, the same value the delete used, not DiscloserFY. The
                ' rows therefore always go under strFY, whichever column was clicked last.
                drDisclosuresDirectorReport("FY") = strFY
                ' The element name comes from the Tag stored on the first-column cell, not from
                ' its displayed text, and is trimmed.
                drDisclosuresDirectorReport("ElementName") = CStr(sprDisclosure_Sheet1.Cells(intRowindex, 0).Tag).Trim
                ' Rich text cells store their raw value, while other cells store their display
                ' Text. Formatted cells are therefore saved as the user sees them.
                If TypeOf sprDisclosure_Sheet1.Cells(intRowindex, 1).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                    ' The first grid row is a special case: its content is taken as RTF from the
                    ' separate rtxtDisclosure box rather than from the cell.
                    If intRowindex = 0 Then
                        drDisclosuresDirectorReport("CYAmount") = rtxtDisclosure.Rtf
                    Else
                        drDisclosuresDirectorReport("CYAmount") = CStr(sprDisclosure_Sheet1.Cells(intRowindex, 1).Value)
                    End If

                Else
                    drDisclosuresDirectorReport("CYAmount") = sprDisclosure_Sheet1.Cells(intRowindex, 1).Text
                End If
                drDisclosuresDirectorReport("ReportType") = intNatureOfReport
                ' The cell's note is saved as the current-year footnote, alongside the value.
                drDisclosuresDirectorReport("FootNotesCY") = sprDisclosure_Sheet1.Cells(intRowindex, 1).Note
                dtDisclosuresDirectorReport.Rows.Add(drDisclosuresDirectorReport)
            End If
        Next

        Dim cbDisclosuresDirectorReport As SqlCommandBuilder = New SqlCommandBuilder()
        cbDisclosuresDirectorReport = New SqlCommandBuilder(daDisclosuresDirectorReport)
        ' The insert command is generated from the adapter's select on DisclosuresDirectorReport,
        ' and the builder runs that select to learn the table's columns.
        daDisclosuresDirectorReport.InsertCommand = cbDisclosuresDirectorReport.GetInsertCommand()
        ' The generated insert must also be enlisted in the transaction, or Update would fail
        ' because the transaction is pending.
        daDisclosuresDirectorReport.InsertCommand.Transaction = trnDisclosures
        ' Every row in the table was added after Fill, so Update issues one insert per row and
        ' nothing else. With no non-grey rows it inserts nothing, and only the delete is
        ' committed.
        daDisclosuresDirectorReport.Update(dtDisclosuresDirectorReport)
        ' Until this commit, the delete can still be undone on the error path.
        trnDisclosures.Commit()
        ' The flag is cleared only after the commit, and the error path leaves it set. This lets
        ' FormClosing tell a successful save from a failed one.
        blnDataChange = False
        MsgBox("Saved Successfully")
L0:
        Exit Sub
L1:
        ' Any failure from the delete onward is logged under this fixed name, the stored rows are
        ' restored, and the user is told that the save did not complete.
        LogError(Err.Description, "SaveVerticlesprDisclosure_Sheet1Details")
        ' The same name is passed here as to LogError, so the log entry and the rollback report
        ' can be matched.
        RollbackTransaction(trnDisclosures, "SaveVerticlesprDisclosure_Sheet1Details")
        MsgBox("Save failed: " & Err.Description, MsgBoxStyle.Exclamation)
        ' Resume L0 clears the error state and leaves through Exit Sub. The method therefore
        ' returns normally to the click event or to FormClosing instead of raising an error.
        Resume L0
    End Sub

    ''' <summary>
    ''' If the user answers Yes and the save fails, the close is cancelled so the form stays open
    ''' with the flag set.
    ''' </summary>
    Private Sub FrmDisclosuresDirectorsReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved changes and saving is allowed. With Save
        ' disabled, changes are dropped without asking, and answering No closes without saving.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The save handler is called directly and reports its own errors. Its success is
                ' therefore read back from blnDataChange, since there is no return value.
                btnSave_Click(sender, e)
                If blnDataChange = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' This runs whenever the close goes ahead, whether the user saved, declined or was not
        ' asked. A cancelled close returns before it, so the form's status stays recorded.
        deleteFormStatus(Me.Name)
    End Sub

End Class
