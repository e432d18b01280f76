' Event handlers for the directors' report disclosure form. They delete saved rows for the current
' company, year and report type, clear or load the spread grids, move note text between a grid
' cell and a text box, save, delete and preview the stock scheme grids, and run validation. State
' is shared through form and module fields such as cnDraleTix, StrSql, blnDataChange, blnSaved and
' ValidationRow. Some handlers depend on one another: sprDisclosure_EditChange fills txtNotetext,
' which btnRefresh_Click later writes back. The save handlers read blnSaved, which must be set by
' SaveHoriZontalSpreadDetailsWithHeader.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.SqlClient

Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes every stored row for the current company, financial year and report type from the
    ''' disclosure tables, then blanks the on-screen grids. Each delete runs on its own on the
    ''' shared connection, with no transaction. If one statement fails, control jumps to L1, and
    ''' rows removed by earlier statements stay removed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        Dim intAns As Object

        ' Only a Yes answer goes on to delete. Any other answer skips straight to L0, leaving the
        ' database and the grids unchanged.
        intAns = MsgBox("Do you want to delete All Data saved in the " & lblDirectorReport.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If intAns = MsgBoxResult.Yes Then
            ' The shared connection is replaced only when it is Closed or Broken. In any other
            ' state it is reused as it is, and the new connection replaces cnDraleTix for everything
            ' else that uses it.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Each delete uses the same filter. CompanyID and ReportType are concatenated into the
            ' text, and the year is passed as @FY. For example, company 12 with report type 1
            ' gives "... Where CompanyID =12 And FY = @FY And ReportType = 1". A Nothing strFY is
            ' sent as an empty string, so the parameter always has a value.
            StrSql = "Delete From [DisclosuresDirectorReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDisclosureDataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDisclosureDataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDisclosureDataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDirectorsSigningBoardReportdataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDirectorsSigningBoardReportdataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDirectorsSigningBoardReportdataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDisclosuresRelatingToEmployeeStockOptionSchemedataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDisclosuresRelatingToEmployeeStockOptionSchemedataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDisclosuresRelatingToEmployeeStockOptionSchemedataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDisclosuresRelatingToEmployeeStockPurchaseSchemedataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDisclosuresRelatingToEmployeeStockPurchaseSchemedataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDisclosuresRelatingToEmployeeStockPurchaseSchemedataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasisdataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasisdataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasisdataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasisTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasisTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasisTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfPrincipalBusinessActivitiesOfCompanydataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfPrincipalBusinessActivitiesOfCompanydataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfPrincipalBusinessActivitiesOfCompanydataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteParticularsOfHoldingSubsidiaryAndAssociateCompaniesdataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteParticularsOfHoldingSubsidiaryAndAssociateCompaniesdataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteParticularsOfHoldingSubsidiaryAndAssociateCompaniesdataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfShareholdingPattern] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfShareholdingPatterndataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfShareholdingPatterndataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfShareholdingPatterndataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfShareholdingOfPromotersdataTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfShareholdingOfPromotersdataTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfShareholdingOfPromotersdataTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfChangeInPromotersShareholdingTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfChangeInPromotersShareholdingTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfChangeInPromotersShareholdingTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDetailsOfShareholdingPatternOfTop1OShareholderstTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDetailsOfShareholdingPatternOfTop1OShareholderstTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDetailsOfShareholdingPatternOfTop1OShareholderstTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonneltable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonneltable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonneltable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfIndebtednessOfCompanytable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfIndebtednessOfCompanytable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfIndebtednessOfCompanytable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfPenaltyPunishmentCompoundingOfOffencetable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfPenaltyPunishmentCompoundingOfOffencetable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfPenaltyPunishmentCompoundingOfOffencetable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReportTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReportTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReportTable.ExecuteNonQuery()

            StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim CmdDeleteDetailsOfManagerialPersonnelsRemunerationTable As New SqlCommand(StrSql, cnDraleTix)
            CmdDeleteDetailsOfManagerialPersonnelsRemunerationTable.Parameters.AddWithValue("@FY", If(strFY, ""))
            CmdDeleteDetailsOfManagerialPersonnelsRemunerationTable.ExecuteNonQuery()

            ' ClearRange starts at column 1 and spans ColumnCount - 1 columns, so column 0 keeps
            ' its text. Passing True clears data only, so cell types and colours survive.
            sprDisclosure_Sheet1.ClearRange(0, 1, sprDisclosure_Sheet1.RowCount, sprDisclosure_Sheet1.ColumnCount - 1, True)
            ' The other three grids are cleared cell by cell through ClearSpread, which leaves
            ' locked cells untouched.
            ClearSpread(SprDirecorReport_Sheet1)
            ClearSpread(sprRelatingToEmployeeStockOptionScheme_Sheet1)
            ClearSpread(sprRelatingToEmployeeStockPurchaseScheme_Sheet1)

            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            ' Reached only after all deletes succeed. An error in any delete goes to L1 before
            ' this point, so the success message and this label change are skipped.
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub

L1:
        ' Logs the error text with this handler's name, then resumes at L0 so the click ends
        ' quietly instead of raising the error.
        LogError(Err.Description, "FrmDisclosuresDirectorsReport - btnDelete_Click")
        Resume L0

    End Sub

    ''' <summary>
    ''' Blanks the text of every unlocked cell inside the sheet's used area, so fixed captions in
    ''' locked cells are kept. The loops stop at NonEmptyRowCount and NonEmptyColumnCount, so cells
    ''' past the last non-empty row or column are not visited. An empty sheet gives counts of 0, and
    ''' the loops do nothing.
    ''' </summary>
    Private Sub ClearSpread(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intRow As Integer
        Dim intCol As Integer

        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intCol = 0 To Spread.NonEmptyColumnCount - 1
                If Spread.Cells(intRow, intCol).Locked = False Then
                    Spread.Cells(intRow, intCol).Text = ""
                End If
            Next intCol
        Next intRow

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Prints or previews the signing-directors grid. The title is the form caption followed
        ' directly by the section heading and the year shown in LblFY.
        PrintSpreadSheet(SprDirecorReport, Me.Text & "Details of Director Signing the Board Report : For F.Y." & LblFY.Text, "GalreRen XBRL")

    End Sub
    Private Sub sprDisclosure_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDisclosure.CellClick


    End Sub

    ''' <summary>
    ''' Any edit marks the form as changed. The text of the edited cell is mirrored into txtNotetext
    ''' only when the cell is in column 1 or 2 and has a PeachPuff background. For every other cell
    ''' the box is left empty, which btnRefresh_Click relies on when it writes the text back.
    ''' </summary>
    Private Sub sprDisclosure_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDisclosure.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprDisclosure_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprDisclosure_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprDisclosure_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprDisclosure_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Delete or Escape clears the active cell, but only if that cell is selected and unlocked.
    ''' Other keys pass through untouched, so locked captions cannot be erased from the keyboard.
    ''' </summary>
    Private Sub sprDisclosure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDisclosure.KeyDown
        Dim intRow As Integer
        Dim intCol As Integer
        intRow = sprDisclosure_Sheet1.ActiveRowIndex
        intCol = sprDisclosure_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If (sprDisclosure_Sheet1.IsSelected(intRow, intCol)) And sprDisclosure_Sheet1.Cells(intRow, intCol).Locked = False Then
                sprDisclosure_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same Delete/Escape clearing rule as for sprDisclosure, applied to the signing-directors
    ''' grid.
    ''' </summary>
    Private Sub SprDirecorReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SprDirecorReport.KeyDown
        Dim intRow As Integer
        Dim intCol As Integer
        intRow = SprDirecorReport_Sheet1.ActiveRowIndex
        intCol = SprDirecorReport_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If (SprDirecorReport_Sheet1.IsSelected(intRow, intCol)) And SprDirecorReport_Sheet1.Cells(intRow, intCol).Locked = False Then
                SprDirecorReport_Sheet1.Cells(intRow, intCol).ResetText()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Acts only when the active cell uses RichTextCellType. The cell's Value is loaded as RTF into
    ''' frmDisclosure's rich text box after the form is shown. For any other cell type the menu item
    ''' does nothing.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If (TypeOf (sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).CellType) Is RichTextCellType) Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()

            frmDisclosure.rtxtDisclosure.Rtf = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Value

        End If
    End Sub

    Private Sub SprDirecorReport_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDirecorReport.CellClick

    End Sub

    ''' <summary>
    ''' Writes the text box contents back into the active cell, the reverse of
    ''' sprDisclosure_EditChange. The write happens only when the user does not press Cancel and the
    ''' cell is PeachPuff, so cells of other colours cannot be overwritten this way.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, sprDisclosure_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows frmWeb and brings it in front of this form.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmWeb.Show()
        frmWeb.BringToFront()
    End Sub

    ''' <summary>
    ''' Only hides the panel. The grid inside keeps its data, so reopening the panel shows the same
    ''' rows.
    ''' </summary>
    Private Sub btnCloseEmployeeStockOptionScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseEmployeeStockOptionScheme.Click
        pnlCategoriesOfEmpStockOption.Visible = False
    End Sub
    Private Sub btnCloseEmployeeStockPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseEmployeeStockPurchase.Click
        pnlCategoryOfEmpStockPurchaseScheme.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the stock option grid with the year taken from LblFinYr. The result message depends on
    ''' blnSaved, so the save routine must set that flag before returning.
    ''' </summary>
    Private Sub btnSaveEmployeeStockOptionScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveEmployeeStockOptionScheme.Click
        Call SaveHoriZontalSpreadDetailsWithHeader(sprRelatingToEmployeeStockOptionScheme_Sheet1, Me.LblFinYr.Text, "[DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Same save flow as the stock option grid, but the year comes from lblFinYear and the data
    ''' goes to the stock purchase table.
    ''' </summary>
    Private Sub btnSaveEmployeeStockPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveEmployeeStockPurchase.Click
        Call SaveHoriZontalSpreadDetailsWithHeader(sprRelatingToEmployeeStockPurchaseScheme_Sheet1, Me.lblFinYear.Text, "[DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last cell, one row is added so data entry can go on
    ''' without pre-sizing the grid. Moving backward adds nothing.
    ''' </summary>
    Private Sub sprRelatingToEmployeeStockPurchaseScheme_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRelatingToEmployeeStockPurchaseScheme.Advance
        If e.AdvanceNext Then
            sprRelatingToEmployeeStockPurchaseScheme_Sheet1.RowCount = sprRelatingToEmployeeStockPurchaseScheme_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Same row-growing rule for the stock option grid.
    ''' </summary>
    Private Sub sprRelatingToEmployeeStockOptionScheme_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRelatingToEmployeeStockOptionScheme.Advance
        If e.AdvanceNext Then
            sprRelatingToEmployeeStockOptionScheme_Sheet1.RowCount = sprRelatingToEmployeeStockOptionScheme_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The preview title joins the form caption, the section heading and the year from lblFinYear.
    ''' </summary>
    Private Sub btnPreviewEmployeeStockPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewEmployeeStockPurchase.Click
        PrintSpreadSheet(sprRelatingToEmployeeStockPurchaseScheme, Me.Text & "Categories of employee stock purchase scheme : For F.Y." & Me.lblFinYear.Text, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' The preview title uses LblFinYr for the year, matching the label used when this grid is
    ''' saved.
    ''' </summary>
    Private Sub btnPreviewEmployeeStockOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewEmployeeStockOption.Click
        PrintSpreadSheet(sprRelatingToEmployeeStockOptionScheme, Me.Text & "Categories Of Employee Stock Option Scheme : For F.Y." & Me.LblFinYr.Text, "GalreRen XBRL")
    End Sub


    Private Sub sprRelatingToEmployeeStockOptionScheme_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprRelatingToEmployeeStockOptionScheme.CellClick

    End Sub

    ''' <summary>
    ''' Double-clicking any column except 0 passes the sheet and cell position to LoadExcelData.
    ''' Column 0 is the one kept by the ClearRange in btnDelete_Click.
    ''' </summary>
    Private Sub sprDisclosure_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDisclosure.CellDoubleClick
        If e.Column <> 0 Then
            Call LoadExcelData(sprDisclosure_Sheet1, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Unlike sprDisclosure, every column here, including column 0, forwards a double-click to
    ''' LoadExcelData.
    ''' </summary>
    Private Sub SprDirecorReport_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDirecorReport.CellDoubleClick
        Call LoadExcelData(SprDirecorReport_Sheet1, e.Row, e.Column)
    End Sub
    Private Sub sprRelatingToEmployeeStockOptionScheme_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprRelatingToEmployeeStockOptionScheme.CellDoubleClick

    End Sub
    Private Sub sprRelatingToEmployeeStockPurchaseScheme_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprRelatingToEmployeeStockPurchaseScheme.CellDoubleClick

    End Sub

    ''' <summary>
    ''' Replaces the signing-directors grid with the company's rows from [Director Details].
    ''' FirstName, MiddleName, LastName, Designation and DIN go to columns 0 to 4, and a database
    ''' null becomes an empty string.
    ''' </summary>
    Private Sub btnLoadFromDirectorDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFromDirectorDetail.Click
        On Error GoTo L1
        Dim dsDirectorDetails As New DataSet
        Dim dtDirectorDetails As New DataTable


        Dim intRow As Integer

        Dim daDirectorDetails As SqlDataAdapter

        ' The shared connection is reopened here under the same Closed/Broken rule used in
        ' btnDelete_Click.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Clears the data of every row and column, starting at column 0, so leftover rows from an
        ' earlier load, including any column 5 values, do not remain below the new data.
        SprDirecorReport_Sheet1.ClearRange(0, 0, SprDirecorReport_Sheet1.RowCount, SprDirecorReport_Sheet1.ColumnCount, True)
        StrSql = "Select * From [Director Details] " & _
                 " Where CompanyID = " & intCompanyID.ToString
        daDirectorDetails = New SqlDataAdapter(StrSql, cnDraleTix)
        daDirectorDetails.Fill(dsDirectorDetails, "Director Details")
        dtDirectorDetails = dsDirectorDetails.Tables("Director Details")

        For intRow = 0 To dtDirectorDetails.Rows.Count - 1
            ' A row is added whenever the current index reaches the last row, so one empty row
            ' always stays below the data. For example, with 3 rows and 5 directors, indexes 2, 3
            ' and 4 each add a row, and the grid ends with 6 rows.
            If intRow >= SprDirecorReport_Sheet1.RowCount - 1 Then
                SprDirecorReport_Sheet1.RowCount = SprDirecorReport_Sheet1.RowCount + 1
            End If
            ' IIf evaluates both branches, but reading a DBNull item does not fail, so the null
            ' check only chooses which value is assigned to Text.
            SprDirecorReport_Sheet1.Cells(intRow, 0).Text = IIf(IsDBNull(dtDirectorDetails.Rows(intRow).Item("FirstName")) = True, "", dtDirectorDetails.Rows(intRow).Item("FirstName"))
            SprDirecorReport_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(dtDirectorDetails.Rows(intRow).Item("MiddleName")) = True, "", dtDirectorDetails.Rows(intRow).Item("MiddleName"))
            SprDirecorReport_Sheet1.Cells(intRow, 2).Text = IIf(IsDBNull(dtDirectorDetails.Rows(intRow).Item("LastName")) = True, "", dtDirectorDetails.Rows(intRow).Item("LastName"))
            SprDirecorReport_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(dtDirectorDetails.Rows(intRow).Item("Designation")) = True, "", dtDirectorDetails.Rows(intRow).Item("Designation"))
            SprDirecorReport_Sheet1.Cells(intRow, 4).Text = IIf(IsDBNull(dtDirectorDetails.Rows(intRow).Item("DIN")) = True, "", dtDirectorDetails.Rows(intRow).Item("DIN"))
        Next intRow
L0:
        Exit Sub

L1:
        ' Errors from this handler are logged under the label "frmCompanyIndex _
        ' LoadDirectorDetails", not this form's name, so search the log by that text.
        LogError(Err.Description, "frmCompanyIndex _ LoadDirectorDetails")
        Resume L0

    End Sub

    Private Sub btnDeleteDirectorSigningBoardReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDirectorSigningBoardReport.Click
        ' Passes the grid, DiscloserFY, the table name without brackets and 0 to
        ' DeleteTableDetails, which handles the delete and any grid clearing.
        Call DeleteTableDetails(SprDirecorReport_Sheet1, DiscloserFY, "DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport", 0)

    End Sub

    Private Sub btnDeleteEmployeeStockOptionScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEmployeeStockOptionScheme.Click
        ' Same DeleteTableDetails call pattern, for the stock option table and grid.
        Call DeleteTableDetails(sprRelatingToEmployeeStockOptionScheme_Sheet1, DiscloserFY, "DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12", 0)

    End Sub

    Private Sub btnDeleteEmployeeStockPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEmployeeStockPurchase.Click
        ' Same DeleteTableDetails call pattern, for the stock purchase table and grid.
        Call DeleteTableDetails(sprRelatingToEmployeeStockPurchaseScheme_Sheet1, DiscloserFY, "DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12", 0)

    End Sub

    ''' <summary>
    ''' Rebuilds the validation list for this form. First it restores the colour of the cell flagged
    ''' by the validation row currently selected. Then it runs the detail-table and sheet checks and
    ''' adds its own date check for the signing-directors grid, before showing frmValidation again.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        Dim intRow As Integer
        Dim intValidateColor As Object

        ' The selected validation row holds a row index in column 4 and a code in column 5. The
        ' same column 5 value is both tested and used as the column index. For example, a row
        ' written below with "3" and "5" turns ActiveSheet cell (3, 5) white, while any other code
        ' restores PeachPuff.
        If blnValidateData = True Then
            intValidateColor = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
            If intValidateColor = 4 OrElse intValidateColor = 5 Then
                ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value)).BackColor = Color.White
            Else
                ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value)).BackColor = Color.PeachPuff
            End If
        End If

        frmValidation.Close()

        '------------Validation-------------
        ValidateBSDetailTable(SprDirecorReport_Sheet1, DiscloserFY)

        ' Compares each director's column 5 date with sprDisclosure cell (30, 1) and skips rows
        ' where either text is empty. CDate needs both texts to parse as dates, and this handler
        ' has no error trap, so an unparseable value raises out of it.
        For intRow = 0 To SprDirecorReport_Sheet1.NonEmptyRowCount - 1
            If SprDirecorReport_Sheet1.Cells(intRow, 5).Text <> "" And Me.sprDisclosure_Sheet1.Cells(30, 1).Text <> "" Then

                ' A date earlier than the reference date adds one entry to the validation list at
                ' ValidationRow, growing that sheet by a row when needed. Column 4 stores the grid
                ' row and column 5 stores 5, which is the pair the block at the top of this
                ' handler reads back.
                If CDate(SprDirecorReport_Sheet1.Cells(intRow, 5).Text) < CDate(Me.sprDisclosure_Sheet1.Cells(30, 1).Text) Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If

                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DateOfSigningBoardReport", "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Should be less than or equal to system date. Should be greater than or equal to 'DateOfBoardOfDirectorsMeetingInWhichBoardReportReferredToUnderSection217WasApproved'"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = 5.ToString
                    ' Resizes the new row to fit the wrapped message text.
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                    ' ValidationRow is shared with the other validation routines, so entries from
                    ' all checks build up in one list without overwriting each other.
                    ValidationRow = ValidationRow + 1
                End If
            End If
        Next intRow
        If blnValidateData = True Then
            ' Marks column 0 of the row named by the selected validation entry with a light blue
            ' background.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        frmValidation.Close()
        ' Runs the general sheet checks on sprDisclosure after the director checks, then shows the
        ' combined list.
        ValidateSheet(sprDisclosure_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

End Class
