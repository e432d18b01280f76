' Handles the buttons and grid events for several director's-report disclosure tables, each shown
' in a FarPoint Spread grid inside its own group box. Every table follows the same pattern: its
' Save, Preview and Delete buttons pass the grid or its Sheet1, the shared DiscloserFY value and a
' table name to DRALETIX, and its Close button only hides the group box. Advance handlers grow a
' sheet by one row when the user moves forward past its end. KeyDown handlers let Delete or Escape
' blank the active cell when it is unlocked. The indebtedness grid also keeps row 0 of certain
' columns equal to the sum of rows 1 to 3 as cells change.
Partial Public Class FrmDisclosuresDirectorsReport
    Inherits Form

    ''' <summary>
    ''' Raised by the Spread control when the user tries to move past the edge of the sheet; only
    ''' forward moves add a row, so moving backward from the first cell changes nothing.
    ''' </summary>
    Private Sub sprTop10ShareHolders_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTop10ShareHolders.Advance
        If e.AdvanceNext = True Then
            ' Each forward advance adds exactly one blank row, e.g. RowCount 5 becomes 6, and
            ' nothing here caps the count, so repeated advancing keeps growing the sheet.
            sprTop10ShareHolders_Sheet1.RowCount = sprTop10ShareHolders_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The save flow used by every table in this class: call DRALETIX, then report the outcome from
    ''' its blnSaved flag.
    ''' </summary>
    Private Sub btnSaveDetailsOfShareholdingPatternOfTop10Shareholder_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Click
        ' The data sheet, not the grid control, is passed here, together with DiscloserFY and the
        ' table name in square brackets; the trailing -1 is the same in every save handler in this
        ' class.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprTop10ShareHolders_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders]", -1)
        ' The result is read from the shared blnSaved flag rather than from a return value, so
        ' this check must come straight after the save call whose outcome it reports.
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            ' Any state other than blnSaved being True ends here, and the user is told only that
            ' nothing was saved, with no further detail.
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Click
        ' Preview passes the grid control itself rather than its sheet; the title is the table
        ' caption followed by "FY :" with DiscloserFY appended directly after the colon, with no
        ' space.
        DRALETIX.PrintSpreadSheet(sprTop10ShareHolders, "Details of shareholding pattern of top 10 shareholders of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Click
        ' Delete passes the sheet, DiscloserFY and the table name without brackets, followed by 0;
        ' this handler asks for no confirmation and shows no message afterwards, unlike the save
        ' handler.
        DRALETIX.DeleteTableDetails(sprTop10ShareHolders_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders", 0)
    End Sub

    Private Sub btnCloseDetailsOfShareholdingPatternOfTop10Shareholder_Click(sender As Object, e As EventArgs) Handles btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Click
        ' Closing only hides the group box; this handler neither saves nor clears the sheet, so
        ' unsaved edits are not written anywhere by closing.
        grpDetailsOfShareholdingPatternOfTop10Shareholder.Visible = False
    End Sub

    ''' <summary>
    ''' Same row-growing rule as the top-10 grid, applied to the directors and key managerial
    ''' personnel sheet.
    ''' </summary>
    Private Sub sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Advance
        If e.AdvanceNext = True Then
            sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.RowCount = sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Click
        ' Same save call as the other tables, with the directors and key managerial personnel
        ' sheet and its bracketed table name.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Click
        ' Prints the whole grid, titled with the directors and key managerial personnel caption
        ' and the financial year.
        DRALETIX.PrintSpreadSheet(sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, "Details of shareholding pattern of directors and key managerial personnel of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Click
        ' Deletes the stored rows for this table and DiscloserFY through DRALETIX; the sheet
        ' object passed is the same one the save handler uses.
        DRALETIX.DeleteTableDetails(sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel", 0)
    End Sub

    Private Sub btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel_Click(sender As Object, e As EventArgs) Handles btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Click
        ' Hides the directors and key managerial personnel group box and leaves its sheet contents
        ' as they are.
        grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Visible = False
    End Sub

    Private Sub btnSaveDetailsOfIndebtednessOfCompany_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsOfIndebtednessOfCompany.Click
        ' Saves the indebtedness sheet, including the row 0 totals that the Change handler keeps
        ' up to date, because they sit in the same sheet.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprIndebtednessOfCompany_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsOfIndebtednessOfCompany_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsOfIndebtednessOfCompany.Click
        ' Prints the indebtedness grid as it appears on screen, so row 0 shows whatever total the
        ' Change handler last wrote there.
        DRALETIX.PrintSpreadSheet(sprIndebtednessOfCompany, "Details of indebtedness of company of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsOfIndebtednessOfCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsOfIndebtednessOfCompany.Click
        ' Deletes the stored indebtedness details for DiscloserFY; the sheet passed here is the
        ' one whose row 0 the Change handler fills.
        DRALETIX.DeleteTableDetails(sprIndebtednessOfCompany_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany", 0)
    End Sub

    Private Sub btnCLoseDetailsOfIndebtednessOfCompany_Click(sender As Object, e As EventArgs) Handles btnCLoseDetailsOfIndebtednessOfCompany.Click
        ' Hides the indebtedness group box only; the handler name spells Close with a capital L,
        ' and the Handles clause must match that control name.
        grpDetailsOfIndebtednessOfCompany.Visible = False
    End Sub

    ''' <summary>
    ''' Grows the penalty/punishment sheet by one row when the user moves forward past its last
    ''' cell.
    ''' </summary>
    Private Sub sprPenaltyPunishment_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPenaltyPunishment.Advance
        If e.AdvanceNext = True Then
            sprPenaltyPunishment_Sheet1.RowCount = sprPenaltyPunishment_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Click
        ' Saves the penalty, punishment and compounding-of-offence sheet for DiscloserFY and
        ' reports the outcome through blnSaved.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprPenaltyPunishment_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Click
        ' The title keeps the slashes and spaces exactly as written here, followed by the
        ' financial year.
        DRALETIX.PrintSpreadSheet(sprPenaltyPunishment, "Details of Penalty/ Punishment/ Compounding of Offence of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Click
        ' Deletes the stored penalty and punishment rows for DiscloserFY with the same trailing 0
        ' that every delete handler here passes.
        DRALETIX.DeleteTableDetails(sprPenaltyPunishment_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence", 0)
    End Sub

    Private Sub btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence_Click(sender As Object, e As EventArgs) Handles btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Click
        ' Hides the penalty and punishment group box without touching its data.
        grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Visible = False
    End Sub

    ''' <summary>
    ''' Grows the auditors' qualifications sheet by one row when the user moves forward past its
    ''' last cell.
    ''' </summary>
    Private Sub sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Advance
        If e.AdvanceNext = True Then
            sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.RowCount = sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Click
        ' Saves the auditors' qualifications sheet under its long bracketed table name, using the
        ' same save flow as the other tables.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Click
        ' The printed title includes apostrophes and parentheses exactly as written, then "FY :"
        ' and the year.
        DRALETIX.PrintSpreadSheet(sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, "Details Regarding Auditors' Qualification(s), Reservation(s) Adverse Remark(s) in Auditors' Report of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Click
        ' Deletes the stored auditors' qualifications rows for DiscloserFY through DRALETIX.
        DRALETIX.DeleteTableDetails(sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport", 0)
    End Sub

    ''' <summary>
    ''' Despite its generic name, this button hides only the auditors' qualifications group box, not
    ''' the form.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Visible = False
    End Sub

    ''' <summary>
    ''' Grows the secretarial audit remarks sheet by one row when the user moves forward past its
    ''' last cell.
    ''' </summary>
    Private Sub sprSecretaryInformation_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSecretaryInformation.Advance
        If e.AdvanceNext = True Then
            sprSecretaryInformation_Sheet1.RowCount = sprSecretaryInformation_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Click
        ' Saves the secretarial audit remarks sheet; its grid is named sprSecretaryInformation,
        ' while the button and table name use the longer wording.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprSecretaryInformation_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Click
        ' Prints the secretarial audit remarks grid with its full caption and the financial year.
        DRALETIX.PrintSpreadSheet(sprSecretaryInformation, "Details Regarding Company Secretary Qualification or Observation or Other Remarks in Secretarial Audit Report of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Click
        ' Deletes the stored secretarial audit remarks for DiscloserFY.
        DRALETIX.DeleteTableDetails(sprSecretaryInformation_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport", 0)
    End Sub

    ''' <summary>
    ''' Grows the managerial remuneration sheet by one row when the user moves forward past its last
    ''' cell; the grid name's spelling must be kept because the Handles clause refers to it.
    ''' </summary>
    Private Sub sprManegerialPersonnelsRenumeration_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprManegerialPersonnelsRenumeration.Advance
        If e.AdvanceNext = True Then
            sprManegerialPersonnelsRenumeration_Sheet1.RowCount = sprManegerialPersonnelsRenumeration_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub btnSaveDetailsOfManagerialPersonnelsRemuneration_Click(sender As Object, e As EventArgs) Handles btnSaveDetailsOfManagerialPersonnelsRemuneration.Click
        ' Saves the managerial remuneration sheet; the grid keeps its original spelling while the
        ' table name uses "Remuneration".
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprManegerialPersonnelsRenumeration_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewDetailsOfManagerialPersonnelsRemuneration_Click(sender As Object, e As EventArgs) Handles btnPreviewDetailsOfManagerialPersonnelsRemuneration.Click
        ' Prints the managerial remuneration grid with its caption and the financial year.
        DRALETIX.PrintSpreadSheet(sprManegerialPersonnelsRenumeration, "Details of Managerial Personnels Remuneration of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDeleteDetailsOfManagerialPersonnelsRemuneration_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsOfManagerialPersonnelsRemuneration.Click
        ' Deletes the stored managerial remuneration rows for DiscloserFY.
        DRALETIX.DeleteTableDetails(sprManegerialPersonnelsRenumeration_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration", 0)
    End Sub

    Private Sub btnCloseDetailsOfManagerialPersonnelsRemuneration_Click(sender As Object, e As EventArgs) Handles btnCloseDetailsOfManagerialPersonnelsRemuneration.Click
        ' Hides the managerial remuneration group box and leaves its sheet contents as they are.
        grpDetailsOfManagerialPersonnelsRemuneration.Visible = False
    End Sub

    ''' <summary>
    ''' The active cell's indexes are read before the key is checked, because the clear below acts
    ''' only on that single cell, not on a whole selected range.
    ''' </summary>
    Private Sub sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.KeyDown
        Dim r As Integer = sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ActiveRowIndex
        Dim c As Integer = sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ActiveColumnIndex
        ' Escape is handled the same as Delete, so both keys blank the cell rather than Escape
        ' only stepping out of an edit.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            ' VB's non-short-circuit And evaluates both tests, so the cell is looked up even when
            ' it is not selected; only a selected cell that is not locked is cleared, so locked
            ' cells keep their values.
            If sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.IsSelected(r, c) And sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.Cells(r, c).Locked = False Then
                ' ResetText empties the cell's text, so a later save sees an empty cell at this
                ' position.
                sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Delete/Escape clearing rule, applied to the promoters' shareholding changes sheet.
    ''' </summary>
    Private Sub sprChangesInPromotersShareHolding_KeyDown(sender As Object, e As KeyEventArgs) Handles sprChangesInPromotersShareHolding.KeyDown
        Dim r As Integer = sprChangesInPromotersShareHolding_Sheet1.ActiveRowIndex
        Dim c As Integer = sprChangesInPromotersShareHolding_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprChangesInPromotersShareHolding_Sheet1.IsSelected(r, c) And sprChangesInPromotersShareHolding_Sheet1.Cells(r, c).Locked = False Then
                sprChangesInPromotersShareHolding_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the contract and arrangement transactions sheet, working on the
    ''' active cell only.
    ''' </summary>
    Private Sub sprContractArrangementTransactions_KeyDown(sender As Object, e As KeyEventArgs) Handles sprContractArrangementTransactions.KeyDown
        Dim r As Integer = sprContractArrangementTransactions_Sheet1.ActiveRowIndex
        Dim c As Integer = sprContractArrangementTransactions_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprContractArrangementTransactions_Sheet1.IsSelected(r, c) And sprContractArrangementTransactions_Sheet1.Cells(r, c).Locked = False Then
                sprContractArrangementTransactions_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the promoters' shareholding sheet.
    ''' </summary>
    Private Sub sprDetailsOfShareholdingOfPromoters_KeyDown(sender As Object, e As KeyEventArgs) Handles sprDetailsOfShareholdingOfPromoters.KeyDown
        Dim r As Integer = sprDetailsOfShareholdingOfPromoters_Sheet1.ActiveRowIndex
        Dim c As Integer = sprDetailsOfShareholdingOfPromoters_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprDetailsOfShareholdingOfPromoters_Sheet1.IsSelected(r, c) And sprDetailsOfShareholdingOfPromoters_Sheet1.Cells(r, c).Locked = False Then
                sprDetailsOfShareholdingOfPromoters_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the directors and key managerial personnel sheet.
    ''' </summary>
    Private Sub sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_KeyDown(sender As Object, e As KeyEventArgs) Handles sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.KeyDown
        Dim r As Integer = sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ActiveRowIndex
        Dim c As Integer = sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.IsSelected(r, c) And sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.Cells(r, c).Locked = False Then
                sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps row 0 of the indebtedness sheet as a running total of rows 1 to 3, recomputed one
    ''' column at a time whenever a cell in a summed column changes.
    ''' </summary>
    Private Sub sprIndebtednessOfCompany_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIndebtednessOfCompany.Change
        ' Events that report -1 for either index are ignored, so the cell lookups below only
        ' receive real indexes.
        If e.Column = -1 Or e.Row = -1 Then
            Exit Sub
        End If
        Select Case e.Column
            ' Only these columns are totalled; changes in columns 0, 4, 7, 8 or any column above
            ' 10 leave row 0 untouched.
            Case 1, 2, 3, 5, 6, 9, 10
                Select Case e.Row
                    ' Only edits in rows 1 to 3 trigger a recompute; row 0 is not in this list, so
                    ' writing the total there does not re-enter this branch.
                    Case 1, 2, 3
                        Dim sum As Double = 0
                        ' Val takes the leading number of each cell's content and treats the
                        ' period as the decimal point; for example, 1000, 250.5 and an entry with
                        ' no leading number give 1000 + 250.5 + 0 = 1250.5.
                        sum = Val(sprIndebtednessOfCompany_Sheet1.Cells(1, e.Column).Value) + Val(sprIndebtednessOfCompany_Sheet1.Cells(2, e.Column).Value) + Val(sprIndebtednessOfCompany_Sheet1.Cells(3, e.Column).Value)
                        ' Only a positive total is written, e.g. 1250.5 goes into row 0 of the
                        ' same column.
                        If sum > 0 Then
                            sprIndebtednessOfCompany_Sheet1.Cells(0, e.Column).Value = sum
                        Else
                            ' A total of zero or less blanks row 0 instead of showing a value; for
                            ' example, 100, -100 and 0 give 0, and row 0 becomes empty.
                            sprIndebtednessOfCompany_Sheet1.Cells(0, e.Column).Text = ""
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Same Delete/Escape clearing rule for the indebtedness sheet; this handler only changes the
    ''' text and does no recomputing of totals itself.
    ''' </summary>
    Private Sub sprIndebtednessOfCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles sprIndebtednessOfCompany.KeyDown
        Dim r As Integer = sprIndebtednessOfCompany_Sheet1.ActiveRowIndex
        Dim c As Integer = sprIndebtednessOfCompany_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprIndebtednessOfCompany_Sheet1.IsSelected(r, c) And sprIndebtednessOfCompany_Sheet1.Cells(r, c).Locked = False Then
                sprIndebtednessOfCompany_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the key managerial personnel sheet.
    ''' </summary>
    Private Sub sprKeyManegeralPersonnel_KeyDown(sender As Object, e As KeyEventArgs) Handles sprKeyManegeralPersonnel.KeyDown
        Dim r As Integer = sprKeyManegeralPersonnel_Sheet1.ActiveRowIndex
        Dim c As Integer = sprKeyManegeralPersonnel_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprKeyManegeralPersonnel_Sheet1.IsSelected(r, c) And sprKeyManegeralPersonnel_Sheet1.Cells(r, c).Locked = False Then
                sprKeyManegeralPersonnel_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the managerial remuneration sheet.
    ''' </summary>
    Private Sub sprManegerialPersonnelsRenumeration_KeyDown(sender As Object, e As KeyEventArgs) Handles sprManegerialPersonnelsRenumeration.KeyDown
        Dim r As Integer = sprManegerialPersonnelsRenumeration_Sheet1.ActiveRowIndex
        Dim c As Integer = sprManegerialPersonnelsRenumeration_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprManegerialPersonnelsRenumeration_Sheet1.IsSelected(r, c) And sprManegerialPersonnelsRenumeration_Sheet1.Cells(r, c).Locked = False Then
                sprManegerialPersonnelsRenumeration_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the material contract transactions sheet.
    ''' </summary>
    Private Sub sprMaterialContractTransactions_KeyDown(sender As Object, e As KeyEventArgs) Handles sprMaterialContractTransactions.KeyDown
        Dim r As Integer = sprMaterialContractTransactions_Sheet1.ActiveRowIndex
        Dim c As Integer = sprMaterialContractTransactions_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprMaterialContractTransactions_Sheet1.IsSelected(r, c) And sprMaterialContractTransactions_Sheet1.Cells(r, c).Locked = False Then
                sprMaterialContractTransactions_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the holding and subsidiary particulars sheet.
    ''' </summary>
    Private Sub sprParticularsOfHoldingSubsidiary_KeyDown(sender As Object, e As KeyEventArgs) Handles sprParticularsOfHoldingSubsidiary.KeyDown
        Dim r As Integer = sprParticularsOfHoldingSubsidiary_Sheet1.ActiveRowIndex
        Dim c As Integer = sprParticularsOfHoldingSubsidiary_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprParticularsOfHoldingSubsidiary_Sheet1.IsSelected(r, c) And sprParticularsOfHoldingSubsidiary_Sheet1.Cells(r, c).Locked = False Then
                sprParticularsOfHoldingSubsidiary_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the penalty and punishment sheet.
    ''' </summary>
    Private Sub sprPenaltyPunishment_KeyDown(sender As Object, e As KeyEventArgs) Handles sprPenaltyPunishment.KeyDown
        Dim r As Integer = sprPenaltyPunishment_Sheet1.ActiveRowIndex
        Dim c As Integer = sprPenaltyPunishment_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprPenaltyPunishment_Sheet1.IsSelected(r, c) And sprPenaltyPunishment_Sheet1.Cells(r, c).Locked = False Then
                sprPenaltyPunishment_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the principal business activities sheet.
    ''' </summary>
    Private Sub sprPrincipalBusinessActivities_KeyDown(sender As Object, e As KeyEventArgs) Handles sprPrincipalBusinessActivities.KeyDown
        Dim r As Integer = sprPrincipalBusinessActivities_Sheet1.ActiveRowIndex
        Dim c As Integer = sprPrincipalBusinessActivities_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprPrincipalBusinessActivities_Sheet1.IsSelected(r, c) And sprPrincipalBusinessActivities_Sheet1.Cells(r, c).Locked = False Then
                sprPrincipalBusinessActivities_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the employee stock option scheme sheet.
    ''' </summary>
    Private Sub sprRelatingToEmployeeStockOptionScheme_KeyDown(sender As Object, e As KeyEventArgs) Handles sprRelatingToEmployeeStockOptionScheme.KeyDown
        Dim r As Integer = sprRelatingToEmployeeStockOptionScheme_Sheet1.ActiveRowIndex
        Dim c As Integer = sprRelatingToEmployeeStockOptionScheme_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprRelatingToEmployeeStockOptionScheme_Sheet1.IsSelected(r, c) And sprRelatingToEmployeeStockOptionScheme_Sheet1.Cells(r, c).Locked = False Then
                sprRelatingToEmployeeStockOptionScheme_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the employee stock purchase scheme sheet.
    ''' </summary>
    Private Sub sprRelatingToEmployeeStockPurchaseScheme_KeyDown(sender As Object, e As KeyEventArgs) Handles sprRelatingToEmployeeStockPurchaseScheme.KeyDown
        Dim r As Integer = sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ActiveRowIndex
        Dim c As Integer = sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprRelatingToEmployeeStockPurchaseScheme_Sheet1.IsSelected(r, c) And sprRelatingToEmployeeStockPurchaseScheme_Sheet1.Cells(r, c).Locked = False Then
                sprRelatingToEmployeeStockPurchaseScheme_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the secretarial audit remarks sheet.
    ''' </summary>
    Private Sub sprSecretaryInformation_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSecretaryInformation.KeyDown
        Dim r As Integer = sprSecretaryInformation_Sheet1.ActiveRowIndex
        Dim c As Integer = sprSecretaryInformation_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprSecretaryInformation_Sheet1.IsSelected(r, c) And sprSecretaryInformation_Sheet1.Cells(r, c).Locked = False Then
                sprSecretaryInformation_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the shareholding pattern sheet.
    ''' </summary>
    Private Sub sprShareholdingPattern_KeyDown(sender As Object, e As KeyEventArgs) Handles sprShareholdingPattern.KeyDown
        Dim r As Integer = sprShareholdingPattern_Sheet1.ActiveRowIndex
        Dim c As Integer = sprShareholdingPattern_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprShareholdingPattern_Sheet1.IsSelected(r, c) And sprShareholdingPattern_Sheet1.Cells(r, c).Locked = False Then
                sprShareholdingPattern_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule for the top-10 shareholders sheet.
    ''' </summary>
    Private Sub sprTop10ShareHolders_KeyDown(sender As Object, e As KeyEventArgs) Handles sprTop10ShareHolders.KeyDown
        Dim r As Integer = sprTop10ShareHolders_Sheet1.ActiveRowIndex
        Dim c As Integer = sprTop10ShareHolders_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprTop10ShareHolders_Sheet1.IsSelected(r, c) And sprTop10ShareHolders_Sheet1.Cells(r, c).Locked = False Then
                sprTop10ShareHolders_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub

    Private Sub btnCloseShareholdingPattern_Click(sender As Object, e As EventArgs) Handles btnCloseShareholdingPattern.Click
        ' Hides the shareholding pattern group box and leaves its data in place.
        grpDetailsOfShareholdingPattern.Visible = False
    End Sub

    Private Sub btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport_Click(sender As Object, e As EventArgs) Handles btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Click
        ' Hides the secretarial audit remarks group box and leaves its data in place.
        grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Visible = False
    End Sub

    Private Sub btnDeleteShareholdingPattern_Click(sender As Object, e As EventArgs) Handles btnDeleteShareholdingPattern.Click
        ' Deletes the stored shareholding pattern rows for DiscloserFY with the same argument
        ' pattern as the other delete handlers.
        DRALETIX.DeleteTableDetails(sprShareholdingPattern_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfShareholdingPattern", 0)
    End Sub

    Private Sub btnPreviewShareholdingPattern_Click(sender As Object, e As EventArgs) Handles btnPreviewShareholdingPattern.Click
        ' Unlike the other previews, this title is built from the group box's own caption, so
        ' changing grpDetailsOfShareholdingPattern.Text also changes the printed heading; a space
        ' is added before "FY :".
        DRALETIX.PrintSpreadSheet(sprShareholdingPattern, grpDetailsOfShareholdingPattern.Text & " FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub
End Class
