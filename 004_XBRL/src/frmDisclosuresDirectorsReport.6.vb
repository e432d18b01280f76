' Handles part of a directors-report disclosure form made of spread grids: validation buttons, a
' context-menu row delete, and per-grid handlers that grow, save, delete, preview and hide each
' table. Most grids delegate storage to shared routines keyed by the disclosure year DiscloserFY,
' and read the shared blnSaved flag afterwards to pick the message. The shareholding-pattern grid
' is instead saved and loaded here directly through SqlClient. In that grid each spread column
' from index 1 becomes one database row, and each spread row's Tag names a database column.
' Validation handlers share the frmValidation form and the ValidationRow counter. Each one clears
' the previously selected highlight before closing that form, then re-validates and shows it
' again.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports System.Data.OleDb
Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    Private Sub btnValidateDataDirectorSigningBoardReport_Click(sender As Object, e As EventArgs) Handles btnValidateDataDirectorSigningBoardReport.Click
        Dim j As Integer

        ' Held as Object, so the late-bound cell value is compared with 4 and 5 under Option
        ' Strict Off.
        Dim intRow As Object

        ' An empty grid skips validation entirely, leaving the validation form and any highlight
        ' as they were.
        If SprDirecorReport_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If

        ' When blnValidateData is set, columns 4 and 5 of the validation form's active row hold
        ' the row and column of a flagged cell here. That cell's colour is reset before the list
        ' is rebuilt.
        If blnValidateData = True Then
            intRow = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            ' Despite its name, intRow holds the column index from column 5. Columns 4 and 5 go
            ' back to white, while any other column is painted PeachPuff.
            If intRow = 4 OrElse intRow = 5 Then
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
            Else
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.PeachPuff
            End If
        End If
        ' The validation form is closed here and shown again at the end, so the user sees it
        ' refreshed after this run.
        frmValidation.Close()

        ' Generic validation of the whole grid runs first. The signing-date rule below then
        ' appends its own entries after whatever that call added.
        ValidateBSDetailTable(SprDirecorReport_Sheet1, DiscloserFY)

        ' NonEmptyRowCount counts up to the last non-empty row, so blank rows in between are still
        ' visited and skipped by the empty-text test.
        For j = 0 To SprDirecorReport_Sheet1.NonEmptyRowCount - 1

            ' Both texts must be non-empty because CDate raises on an empty string. Rows with no
            ' date, or a form with no meeting date in cell (30,1), are simply not checked.
            If SprDirecorReport_Sheet1.Cells(j, 5).Text <> "" And sprDisclosure_Sheet1.Cells(30, 1).Text <> "" Then
                ' CDate parses using the current culture, so both cells must be written in the
                ' same culture's date format. Only a signing date strictly earlier than the
                ' meeting date is flagged; an equal date passes.
                If CDate(SprDirecorReport_Sheet1.Cells(j, 5).Text) < CDate(sprDisclosure_Sheet1.Cells(30, 1).Text) Then

                    ' ValidationRow is shared across validations and may already point past the
                    ' last row, so the validation sheet grows by one row before writing.
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DateOfSigningBoardReport", "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Should be less than or equal to system date. Should be greater than or equal to 'DateOfBoardOfDirectorsMeetingInWhichBoardReportReferredToUnderSection217WasApproved'"
                    ' The grid coordinates are stored as text in columns 4 and 5. For example, a
                    ' bad date in row 2 stores "2" and "5", and the next validate click reads them
                    ' back to recolour cell (2,5).
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = j.ToString()
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = 5.ToString()
                    ' The message is long, so the row height is set to its preferred height to
                    ' show the wrapped text.
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ' Advancing the shared counter keeps later entries from overwriting this one.
                    ValidationRow += 1
                End If
            End If
        Next
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    ''' <summary>
    ''' Same sequence as the board-report validation but with no extra date rule, and the previously
    ''' flagged cell is always reset to white.
    ''' </summary>
    Private Sub btnValidateDataEmployeeStockOption_Click(sender As Object, e As EventArgs) Handles btnValidateDataEmployeeStockOption.Click
        If sprRelatingToEmployeeStockOptionScheme_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If

        If blnValidateData = True Then
            ' ActiveSheet may belong to another grid than the one being validated; the coordinates
            ' are applied to whatever sheet it refers to.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If
        frmValidation.Close()
        ValidateBSDetailTable(sprRelatingToEmployeeStockOptionScheme_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    ''' <summary>
    ''' Mirrors the stock-option validation for the stock-purchase grid.
    ''' </summary>
    Private Sub btnValidateDataEmployeeStockPurchase_Click(sender As Object, e As EventArgs) Handles btnValidateDataEmployeeStockPurchase.Click
        If sprRelatingToEmployeeStockPurchaseScheme_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If

        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If
        frmValidation.Close()
        ValidateBSDetailTable(sprRelatingToEmployeeStockPurchaseScheme_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    ''' <summary>
    ''' The context-menu delete removes the active row of whichever grid has focus. Checks run in
    ''' order and the first match exits, so at most one row is removed; if no listed grid has focus,
    ''' nothing happens.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(sprRelatingToEmployeeStockOptionScheme) Then
            ' Remove acts on the sheet's active row, so the row last selected in that grid is the
            ' one deleted.
            sprRelatingToEmployeeStockOptionScheme_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport) Then
            sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprChangesInPromotersShareHolding) Then
            sprChangesInPromotersShareHolding_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprContractArrangementTransactions) Then
            sprContractArrangementTransactions_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprDetailsOfShareholdingOfPromoters) Then
            sprDetailsOfShareholdingOfPromoters_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne) Then
            sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(SprDirecorReport) Then
            SprDirecorReport_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprIndebtednessOfCompany) Then
            sprIndebtednessOfCompany_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprKeyManegeralPersonnel) Then
            sprKeyManegeralPersonnel_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprManegerialPersonnelsRenumeration) Then
            sprManegerialPersonnelsRenumeration_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprMaterialContractTransactions) Then
            sprMaterialContractTransactions_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprParticularsOfHoldingSubsidiary) Then
            sprParticularsOfHoldingSubsidiary_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprPenaltyPunishment) Then
            sprPenaltyPunishment_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprPrincipalBusinessActivities) Then
            sprPrincipalBusinessActivities_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprRelatingToEmployeeStockOptionScheme) Then
            sprRelatingToEmployeeStockOptionScheme_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprRelatingToEmployeeStockPurchaseScheme) Then
            sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprSecretaryInformation) Then
            sprSecretaryInformation_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprShareholdingPattern) Then
            sprShareholdingPattern_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprTop10ShareHolders) Then
            sprTop10ShareHolders_Sheet1.ActiveRow.Remove()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The shared disclosure viewer receives a copy of this form's RTF text and a title built from
    ''' this form's caption and strFY.
    ''' </summary>
    Private Sub btnViewDisclosure_Click(sender As Object, e As EventArgs) Handles btnViewDisclosure.Click
        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
        frmDisclosure.rtxtDisclosure.Rtf = rtxtDisclosure.Rtf
    End Sub
    ''' <summary>
    ''' Advance fires when the user moves past the grid's edge. Only a forward move adds a row, so
    ''' tabbing off the last cell opens a fresh row for entry and moving backwards adds nothing.
    ''' </summary>
    Private Sub sprContractArrangementTransactions_Advance(sender As Object, e As AdvanceEventArgs) Handles sprContractArrangementTransactions.Advance
        If e.AdvanceNext Then
            sprContractArrangementTransactions_Sheet1.RowCount = sprContractArrangementTransactions_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub btnSaveContract_Click(sender As Object, e As EventArgs) Handles btnSaveContract.Click
        ' The save call passes the table name in square brackets, while the matching delete call
        ' passes it bare. The outcome is taken from the shared blnSaved flag read right after.
        SaveHoriZontalSpreadDetailsWithHeader(sprContractArrangementTransactions_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    Private Sub btnDeleteContract_Click(sender As Object, e As EventArgs) Handles btnDeleteContract.Click
        ' Deletion is delegated entirely; no message is shown here, unlike the save handler.
        DeleteTableDetails(sprContractArrangementTransactions_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis", 0)
    End Sub
    Private Sub btnCloseContract_Click(sender As Object, e As EventArgs) Handles btnCloseContract.Click
        ' Closing only hides the group box, so entered data stays in the grid until the form is
        ' discarded.
        grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Visible = False
    End Sub
    Private Sub btnPreviewContract_Click(sender As Object, e As EventArgs) Handles btnPreviewContract.Click
        ' The preview title embeds DiscloserFY so the printout shows the year it covers.
        PrintSpreadSheet(sprContractArrangementTransactions, "Details of contracts/arrangements/transactions not at arm's length basis of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub
    ''' <summary>
    ''' Same add-row-on-forward-advance behaviour as the non-arm's-length contracts grid.
    ''' </summary>
    Private Sub sprMaterialContractTransactions_Advance(sender As Object, e As AdvanceEventArgs) Handles sprMaterialContractTransactions.Advance
        If e.AdvanceNext Then
            sprMaterialContractTransactions_Sheet1.RowCount = sprMaterialContractTransactions_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub btnSaveMaterialContract_Click(sender As Object, e As EventArgs) Handles btnSaveMaterialContract.Click
        ' Saves the arm's-length contracts grid through the same routine and message pattern as
        ' the other contract table.
        SaveHoriZontalSpreadDetailsWithHeader(sprMaterialContractTransactions_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    Private Sub btnPreviewMaterialContract_Click(sender As Object, e As EventArgs) Handles btnPreviewMaterialContract.Click
        PrintSpreadSheet(sprMaterialContractTransactions, "Details of material contracts/arrangements/transactions at arm's length basis of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub
    Private Sub btnDeleteMaterialContract_Click(sender As Object, e As EventArgs) Handles btnDeleteMaterialContract.Click
        DeleteTableDetails(sprMaterialContractTransactions_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis", 0)
    End Sub
    Private Sub btnCloseMaterialContract_Click(sender As Object, e As EventArgs) Handles btnCloseMaterialContract.Click
        grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Visible = False
    End Sub
    ''' <summary>
    ''' Forward advance past the grid's edge appends a row, as for the other grids.
    ''' </summary>
    Private Sub sprPrincipalBusinessActivities_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPrincipalBusinessActivities.Advance
        If e.AdvanceNext Then
            sprPrincipalBusinessActivities_Sheet1.RowCount = sprPrincipalBusinessActivities_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub btnSaveBusinessActivity_Click(sender As Object, e As EventArgs) Handles btnSaveBusinessActivity.Click
        ' This save passes strFY as the year argument, whereas the delete below and the other
        ' grids in this file pass DiscloserFY.
        SaveHoriZontalSpreadDetailsWithHeader(sprPrincipalBusinessActivities_Sheet1, strFY, "[DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    Private Sub btnPreviewBusinessActivity_Click(sender As Object, e As EventArgs) Handles btnPreviewBusinessActivity.Click
        ' Unlike the other previews, this title carries no year.
        PrintSpreadSheet(sprPrincipalBusinessActivities, "Details of principal business activities contributing 10% or more of total turnover of company", "GalreRen XBRL")
    End Sub
    Private Sub btnDeleteBusinessActivity_Click(sender As Object, e As EventArgs) Handles btnDeleteBusinessActivity.Click
        DeleteTableDetails(sprPrincipalBusinessActivities_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities", 0)
    End Sub
    Private Sub btnCloseBusinessActivity_Click(sender As Object, e As EventArgs) Handles btnCloseBusinessActivity.Click
        grpDetailsOfPrincipalBusinessActivities.Visible = False
    End Sub
    Private Sub sprParticularsOfHoldingSubsidiary_Advance(sender As Object, e As AdvanceEventArgs) Handles sprParticularsOfHoldingSubsidiary.Advance
        If e.AdvanceNext Then
            sprParticularsOfHoldingSubsidiary_Sheet1.RowCount = sprParticularsOfHoldingSubsidiary_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub btnSaveHoldingSubsidiary_Click(sender As Object, e As EventArgs) Handles btnSaveHoldingSubsidiary.Click
        ' Holding, subsidiary and associate companies are saved with the same bracketed table-name
        ' pattern.
        SaveHoriZontalSpreadDetailsWithHeader(sprParticularsOfHoldingSubsidiary_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    Private Sub btnPreviewHoldingSubsidiary_Click(sender As Object, e As EventArgs) Handles btnPreviewHoldingSubsidiary.Click
        PrintSpreadSheet(sprParticularsOfHoldingSubsidiary, "Particulars of holding, subsidiary and associate companies of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub
    Private Sub btnDeleteHoldingSubsidiary_Click(sender As Object, e As EventArgs) Handles btnDeleteHoldingSubsidiary.Click
        DeleteTableDetails(sprParticularsOfHoldingSubsidiary_Sheet1, DiscloserFY, "DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies", 0)
    End Sub
    Private Sub btnCloseHoldingSubsidiary_Click(sender As Object, e As EventArgs) Handles btnCloseHoldingSubsidiary.Click
        grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Visible = False
    End Sub
    ''' <summary>
    ''' Replaces every stored shareholding-pattern row for the current company, disclosure year, FY
    ''' and report type in one transaction. It deletes them, then inserts one row per grid column.
    ''' </summary>
    Private Sub btnSaveShareholdingPattern_Click(sender As Object, e As EventArgs) Handles btnSaveShareholdingPattern.Click
        ' On any error the handler logs it, rolls back the delete and reports that the data was not saved.
        On Error GoTo L1
        Dim dbAdapt As SqlClient.SqlDataAdapter
        Dim dsInstance As New DataSet
        Dim dtInstance As New DataTable
        Dim drInstance As DataRow
        Dim lngRow, lngCol As Integer
        Dim tran As SqlClient.SqlTransaction = Nothing
        ' blnSaved is cleared at the start; this handler reports success with its own message
        ' rather than through the flag.
        blnSaved = False
        ' The shared connection is recreated when closed or broken, so later calls in this form
        ' reuse it.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfShareholdingPattern] Where CompanyID =@CompanyID And YearDetail =@YearDetail And FY =@FY And ReportType = @ReportType"
        ' The delete and the later insert share one transaction, so a failure part-way leaves the
        ' previous rows in place after rollback.
        tran = cnDraleTix.BeginTransaction()
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", DiscloserFY)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        ' Re-selecting with the same filter inside the transaction returns no rows, since they
        ' were just deleted. It yields an empty table that carries the schema the new rows and the
        ' command builder need.
        StrSql = "Select * From [DisclosuresDirectorReport-DetailsOfShareholdingPattern] Where CompanyID =@CompanyID And YearDetail =@YearDetail And FY =@FY And ReportType = @ReportType"
        dbAdapt = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending transaction unless it is
        ' enlisted, so the select joins tran.
        dbAdapt.SelectCommand.Transaction = tran
        dbAdapt.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@YearDetail", DiscloserFY)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dbAdapt.Fill(dsInstance, "DetailsOfShareholdingPattern")
        dtInstance = dsInstance.Tables("DetailsOfShareholdingPattern")
        ' Column 0 is skipped; columns 1 onward each become one record. For example, a sheet with
        ' 4 columns and 3 non-empty rows produces 3 records, each with 3 fields named by the row
        ' Tags.
        For lngCol = 1 To sprShareholdingPattern_Sheet1.ColumnCount - 1
            drInstance = dtInstance.NewRow
            drInstance("CompanyID") = intCompanyID
            drInstance("FY") = strFY
            drInstance("ReportType") = intNatureOfReport
            drInstance("YearDetail") = DiscloserFY
            ' The column Tag supplies MemberName, so every data column needs a Tag or ToString
            ' raises and the save rolls back.
            drInstance("MemberName") = sprShareholdingPattern_Sheet1.Columns(lngCol).Tag.ToString.Trim
            For lngRow = 0 To sprShareholdingPattern_Sheet1.NonEmptyRowCount - 1
                ' Each row Tag must match a column name in the table; an unknown name raises and
                ' sends control to the rollback path.
                drInstance(sprShareholdingPattern_Sheet1.Rows(lngRow).Tag.ToString.Trim) = sprShareholdingPattern_Sheet1.Cells(lngRow, lngCol).Text
            Next
            dtInstance.Rows.Add(drInstance)
        Next
        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        ' The builder derives the INSERT from the adapter's select. The generated command must
        ' also be enlisted in tran before Update runs.
        cmdBuilder = New SqlClient.SqlCommandBuilder(dbAdapt)
        dbAdapt.InsertCommand = cmdBuilder.GetInsertCommand()
        dbAdapt.InsertCommand.Transaction = tran
        ' Update sends only the newly added rows, each as one INSERT.
        dbAdapt.Update(dtInstance)
        tran.Commit()
        MsgBox("Data Saved Successfully")
L0:
        Exit Sub
L1:

        LogError(Err.Description, "frmDisclosuresDirectorsReport-btnSaveShareholdingPattern_Click")
        ' After a commit or rollback the transaction's Connection is Nothing, so this test avoids
        ' a second rollback and an error raised before BeginTransaction skips it.
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        MsgBox("Data Not Saved")
        ' Resume L0 clears the error state and leaves through the normal exit.
        Resume L0

    End Sub
    ''' <summary>
    ''' Fills the shareholding-pattern grid from stored records, using the same layout as the save
    ''' handler. It matches each column's Tag to MemberName and each row's Tag to a field name.
    ''' </summary>
    Private Sub LoadShareHoldingPattern()
        On Error GoTo L1
        Dim dsInstance As New DataSet
        Dim dtInstance As New DataTable
        Dim drInstance As DataRow
        Dim lngRow, lngCol As Integer
        ' Reopens the shared connection the same way as the save path; no transaction is used for
        ' reading.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [DisclosuresDirectorReport-DetailsOfShareholdingPattern] Where CompanyID =@CompanyID And YearDetail =@YearDetail And FY =@FY And ReportType = @ReportType"
        Dim dbAdapt As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@YearDetail", DiscloserFY)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        dbAdapt.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        dbAdapt.Fill(dsInstance, "DetailsOfShareholdingPattern")
        dtInstance = dsInstance.Tables("DetailsOfShareholdingPattern")
        ' Column 0 is left alone, as in the save handler.
        For lngCol = 1 To sprShareholdingPattern_Sheet1.ColumnCount - 1
            ' DataTable.Select filters by MemberName. A column with no stored record keeps
            ' whatever text it already had, and only the first match is used when there are
            ' several.
            If dtInstance.Select("MemberName='" & sprShareholdingPattern_Sheet1.Columns(lngCol).Tag.ToString.Trim & "'").Length > 0 Then
                drInstance = dtInstance.Select("MemberName='" & sprShareholdingPattern_Sheet1.Columns(lngCol).Tag.ToString.Trim & "'")(0)
                For lngRow = 0 To sprShareholdingPattern_Sheet1.NonEmptyRowCount - 1
                    ' Only rows up to NonEmptyRowCount are filled, so the grid's row labels must
                    ' already be present for the stored values to appear.
                    sprShareholdingPattern_Sheet1.Cells(lngRow, lngCol).Text = drInstance(sprShareholdingPattern_Sheet1.Rows(lngRow).Tag.ToString.Trim)
                Next
            End If
        Next
L0:
        Exit Sub
L1:

        LogError(Err.Description, "frmDisclosuresDirectorsReport-btnSaveShareholdingPattern_Click")
        ' Any error is logged and the load stops where it failed, leaving earlier columns already
        ' filled.
        Resume L0

    End Sub
    ''' <summary>
    ''' Promoter shareholding rows grow on forward advance like the other detail grids.
    ''' </summary>
    Private Sub sprDetailsOfShareholdingOfPromoters_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDetailsOfShareholdingOfPromoters.Advance
        If e.AdvanceNext Then
            sprDetailsOfShareholdingOfPromoters_Sheet1.RowCount = sprDetailsOfShareholdingOfPromoters_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub btnSaveShareholdingPrometer_Click(sender As Object, e As EventArgs) Handles btnSaveShareholdingPrometer.Click
        ' Saved through the shared routine under the promoter-shareholding table name.
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfShareholdingOfPromoters_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    Private Sub btnPreviewShareholdingPrometer_Click(sender As Object, e As EventArgs) Handles btnPreviewShareholdingPrometer.Click
        PrintSpreadSheet(sprDetailsOfShareholdingOfPromoters, "Details of shareholding of promoters FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub
    Private Sub btnDeleteShareholdingPrometer_Click(sender As Object, e As EventArgs) Handles btnDeleteShareholdingPrometer.Click
        DeleteTableDetails(sprDetailsOfShareholdingOfPromoters_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters", 0)
    End Sub
    Private Sub btnCloseShareholdingPrometer_Click(sender As Object, e As EventArgs) Handles btnCloseShareholdingPrometer.Click
        grpDetailsOfShareholdingOfPromoters.Visible = False
    End Sub
    ''' <summary>
    ''' The change-in-promoters grid grows by a row on forward advance.
    ''' </summary>
    Private Sub sprChangesInPromotersShareHolding_Advance(sender As Object, e As AdvanceEventArgs) Handles sprChangesInPromotersShareHolding.Advance
        If e.AdvanceNext Then
            sprChangesInPromotersShareHolding_Sheet1.RowCount = sprChangesInPromotersShareHolding_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub btnSaveChangeInPromotersShareholding_Click(sender As Object, e As EventArgs) Handles btnSaveChangeInPromotersShareholding.Click
        ' Same save-and-report pattern, keyed by DiscloserFY.
        SaveHoriZontalSpreadDetailsWithHeader(sprChangesInPromotersShareHolding_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    Private Sub btnPreviewChangeInPromotersShareholding_Click(sender As Object, e As EventArgs) Handles btnPreviewChangeInPromotersShareholding.Click
        PrintSpreadSheet(sprChangesInPromotersShareHolding, "Details of change in promoters’ shareholding of FY :" & DiscloserFY, "GalreRen XBRL")
    End Sub
    Private Sub btnDeleteChangeInPromotersShareholding_Click(sender As Object, e As EventArgs) Handles btnDeleteChangeInPromotersShareholding.Click
        ' Deletion for this grid uses the bare table name and DiscloserFY, matching the other
        ' delete handlers.
        DeleteTableDetails(sprChangesInPromotersShareHolding_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding", 0)
    End Sub
    Private Sub btnCloseChangeInPromotersShareholding_Click(sender As Object, e As EventArgs) Handles btnCloseChangeInPromotersShareholding.Click
        ' Hides the group box only; grid contents remain.
        grpDetailsOfChangeInPromotersShareholding.Visible = False
    End Sub
End Class
