' Loads and saves the intangible-asset note grids of this form against SQL Server tables through
' the shared connection cnDraleTix. Every query is narrowed to one company, year, year detail and
' report type by AddIntangibleFilterParameters, so the loaders and the save address the same rows.
' Both loaders fill a DataTable, then walk the non-empty grid rows and copy fields from the first
' stored row whose key columns equal the row's leading cell texts. The save replaces the stored
' details rows inside one transaction. The double-click handlers pass cells to
' XBRLCostAudit.LoadExcelData, and the details handler first resets cells flagged in red.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the four key values that every statement here filters on. Keeping them in one place
    ''' means the delete, the reload select and both loaders always agree on which rows belong to
    ''' the form. The year detail comes from the label text, so the label must already be set before
    ''' any load or save.
    ''' </summary>
    Private Sub AddIntangibleFilterParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
    End Sub

    ''' <summary>
    ''' Fills columns 3 to 12 of the additional-information grid from stored rows. Each grid row is
    ''' matched on its first three cell texts, and the row's text cells also decide its column 3 and
    ''' 4 borders.
    ''' </summary>
    Private Sub LoadIntangibleAssetAddInfo()
        ' Any runtime error jumps to FunErr, is logged, and ends the method. Grid rows written
        ' before the error keep their new values.
        On Error GoTo FunErr

        Dim dsIntangibleAddInfo As New DataSet
        Dim dtIntangibleAddInfo As New DataTable
        Dim daIntangibleAddInfo As SqlDataAdapter

        Dim drowAddInfo As DataRow

        Dim intRow As Integer

        ' Fill adds rows in ID order and this table has no primary key, so Select returns matches
        ' in that order. When several stored rows share the same three key values, the one with
        ' the lowest ID is applied.
        StrSql = "Select * From [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets] Where CompanyID=@CompanyID And FY=@FY And YearDetail=@YearDetail And ReportType=@ReportType Order By ID"
        daIntangibleAddInfo = New SqlDataAdapter(StrSql, cnDraleTix)
        AddIntangibleFilterParameters(daIntangibleAddInfo.SelectCommand)
        daIntangibleAddInfo.Fill(dsIntangibleAddInfo, "Intangible")
        dtIntangibleAddInfo = dsIntangibleAddInfo.Tables("Intangible")

        Dim strMember As String

        ' Only rows up to NonEmptyRowCount are visited. A grid row with no stored match keeps
        ' whatever it already shows.
        For intRow = 0 To sprAdditionalInformationIntangibleAssets_Sheet1.NonEmptyRowCount - 1
            ' The filter compares the texts of cells 0, 1 and 2 with three stored columns. For
            ' example, cells A, B and C give CompanyTotalIntangibleAssetsMember='A' And
            ' SubMember='B' And MemberName ='C'.
            strMember = "CompanyTotalIntangibleAssetsMember='" & sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 0).Text & "' And SubMember='" & sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 1).Text & "' And MemberName ='" & sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 2).Text & "'"
            If dtIntangibleAddInfo.Select(strMember).Length > 0 Then
                drowAddInfo = dtIntangibleAddInfo.Select(strMember)(0)

                ' IIf turns DBNull into an empty string, so a missing value shows as a blank cell.
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 3).Text = IIf(IsDBNull(drowAddInfo("UsefulLivesOrAmortizationRatesIntangibleAssets")), "", drowAddInfo("UsefulLivesOrAmortizationRatesIntangibleAssets"))
                ' Only rows 0 to 44 get this border decision. It reads column 4 of the details
                ' grid at the same row index, so it relies on the two grids lining up row by row.
                If intRow < 45 Then
                    If sprInTangibleAssetsDetails_Sheet1.Cells.Get(intRow, 4).Text <> "" Then
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 3).Border = LineBorderValueCell
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 4).Border = LineBorderValueCell
                    Else
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 3).Border = LineBorderOriginalCell
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 4).Border = LineBorderOriginalCell
                    End If
                End If
                ' A loaded value in column 3 overrides whichever border the step above chose and
                ' sets the original border.
                If sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 3).Text <> "" Then
                    sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 3).Border = LineBorderOriginalCell
                End If
                ' Column 4 is written only after the border step, so the check below sees the
                ' loaded text and can reset the border to the original one.
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 4).Text = IIf(IsDBNull(drowAddInfo("DescriptionOfAmortizationMethodUsed")), "", drowAddInfo("DescriptionOfAmortizationMethodUsed"))
                If sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 4).Text <> "" Then
                    sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 4).Border = LineBorderOriginalCell
                End If
                ' Columns 5 and 6 are assigned through Value rather than Text. The cell receives
                ' the raw field value, or an empty string for DBNull, and its cell type decides
                ' how that value is shown.
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 5).Value = IIf(IsDBNull(drowAddInfo("AmountOfReductionOrIncreaseToIntangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock")), "", drowAddInfo("AmountOfReductionOrIncreaseToIntangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 6).Value = IIf(IsDBNull(drowAddInfo("DateOfSuchReductionOrIncreaseToIntangibleAssetsExplanatoryTextBlock")), "", drowAddInfo("DateOfSuchReductionOrIncreaseToIntangibleAssetsExplanatoryTextBlock"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 7).Text = IIf(IsDBNull(drowAddInfo("DescriptionOfReasonsForPresumptionOfUsefulLifeOfIntangibleAssetsForMoreThan10Years")), "", drowAddInfo("DescriptionOfReasonsForPresumptionOfUsefulLifeOfIntangibleAssetsForMoreThan10Years"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 8).Text = IIf(IsDBNull(drowAddInfo("DescriptionOfFactorsThatPlayedSignificantRoleInDeterminingUsefulLifeOfMoreThan10Years")), "", drowAddInfo("DescriptionOfFactorsThatPlayedSignificantRoleInDeterminingUsefulLifeOfMoreThan10Years"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 9).Text = IIf(IsDBNull(drowAddInfo("CarryingAmountOfIntangibleAssetsRestrictionsOnTitle")), "", drowAddInfo("CarryingAmountOfIntangibleAssetsRestrictionsOnTitle"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 10).Text = IIf(IsDBNull(drowAddInfo("DescriptionOfExistenceOfRestrictionsOnTitleIntangibleAssets")), "", drowAddInfo("DescriptionOfExistenceOfRestrictionsOnTitleIntangibleAssets"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 11).Text = IIf(IsDBNull(drowAddInfo("CarryingAmountOfIntangibleAssetsPledgedAsSecurity")), "", drowAddInfo("CarryingAmountOfIntangibleAssetsPledgedAsSecurity"))
                sprAdditionalInformationIntangibleAssets_Sheet1.Cells.Get(intRow, 12).Text = IIf(IsDBNull(drowAddInfo("ContractualCommitmentsForAcquisitionOfIntangibleAssets")), "", drowAddInfo("ContractualCommitmentsForAcquisitionOfIntangibleAssets"))
            End If
        Next
FunExit:
        Exit Sub
FunErr:
        ' The second argument tags the log entry with the form and method. Resume FunExit clears
        ' the error state before leaving.
        LogError(Err.Description, "frmNotesIntangibleAssets-LoadIntangibleAssetAddInfo")
        Resume FunExit
    End Sub
    ''' <summary>
    ''' Follows the same pattern as LoadIntangibleAssetAddInfo against the material-assets table.
    ''' Rows are matched on two key cells, and grid columns 2 to 4 are filled.
    ''' </summary>
    Private Sub LoadDisclosureOfInformationOnMaterialIndividualIntangibleAssets()
        On Error GoTo FunErr

        Dim dsIntangibleInfoMaterial As New DataSet
        Dim dtIntangibleInfoMaterial As New DataTable
        Dim dinfoMaterial As SqlDataAdapter

        Dim drowIntangibleInfoMaterial As DataRow

        Dim intRow As Integer

        StrSql = "Select * From [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets] Where CompanyID=@CompanyID And FY=@FY And YearDetail=@YearDetail And ReportType=@ReportType Order By ID"
        dinfoMaterial = New SqlDataAdapter(StrSql, cnDraleTix)
        AddIntangibleFilterParameters(dinfoMaterial.SelectCommand)
        dinfoMaterial.Fill(dsIntangibleInfoMaterial, "Intangible")
        dtIntangibleInfoMaterial = dsIntangibleInfoMaterial.Tables("Intangible")

        Dim strMember As String

        For intRow = 0 To sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.NonEmptyRowCount - 1
            ' For example, cells X and Y give MaterialIndividualIntangibleAssetsMember='X' And
            ' MemberName='Y'. The first match in ID order is used.
            strMember = "MaterialIndividualIntangibleAssetsMember='" & sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(intRow, 0).Text & "' And MemberName='" & sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(intRow, 1).Text & "'"
            If dtIntangibleInfoMaterial.Select(strMember).Length > 0 Then
                drowIntangibleInfoMaterial = dtIntangibleInfoMaterial.Select(strMember)(0)

                sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(intRow, 2).Text = IIf(IsDBNull(drowIntangibleInfoMaterial("DescriptionOfMaterialIntangibleAsset")), "", drowIntangibleInfoMaterial("DescriptionOfMaterialIntangibleAsset"))
                sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(intRow, 3).Text = IIf(IsDBNull(drowIntangibleInfoMaterial("CarryingAmountOfMaterialIntangibleAsset")), "", drowIntangibleInfoMaterial("CarryingAmountOfMaterialIntangibleAsset"))
                ' Value is used here, as in columns 5 and 6 of the other grid, so the raw field
                ' value reaches the cell.
                sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.Cells.Get(intRow, 4).Value = IIf(IsDBNull(drowIntangibleInfoMaterial("RemainingAmortizationPeriodOfMaterialIntangibleAsset")), "", drowIntangibleInfoMaterial("RemainingAmortizationPeriodOfMaterialIntangibleAsset"))
            End If
        Next
FunExit:
        Exit Sub
FunErr:
        LogError(Err.Description, "frmNotesIntangibleAssets-LoadDisclosureOfInformationOnMaterialIndividualIntangibleAssets")
        Resume FunExit
    End Sub
    ''' <summary>
    ''' Rewrites every stored details row for the current key values from the details grid. It
    ''' reports the outcome in a message box.
    ''' </summary>
    Private Sub SaveInTangibleAssetsDetails()
        On Error GoTo FunErr
        Dim dadpt As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim drIntangible As DataRow
        Dim i As Integer
        Dim Command As SqlCommand = New SqlCommand
        Dim trnSave As SqlTransaction = Nothing

        ' Starting from False means any jump to FunErr ends with the "Data not Saved" message.
        blnSaved = False
        ' Existing rows for this company, year, year detail and report type are deleted before the
        ' new ones are written, in one transaction with the inserts. If a later step fails, the
        ' delete is rolled back and the message reports that nothing was saved.
        trnSave = cnDraleTix.BeginTransaction()
        StrSql = "Delete From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where CompanyID=@CompanyID And FY=@FY And YearDetail=@YearDetail And ReportType=@ReportType"
        ' The command is bound to trnSave because SqlClient refuses to run a command on a
        ' connection with a pending local transaction unless the command carries that transaction.
        Command = New SqlCommand(StrSql, cnDraleTix, trnSave)
        AddIntangibleFilterParameters(Command)
        Command.ExecuteNonQuery()

        ' This runs after the delete inside the same transaction, so it returns no rows. It
        ' supplies the table schema for NewRow and the source columns SqlCommandBuilder needs to
        ' build the insert.
        StrSql = "Select * From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where CompanyID=@CompanyID And FY=@FY And YearDetail=@YearDetail And ReportType=@ReportType"
        dadpt = New SqlDataAdapter(StrSql, cnDraleTix)
        AddIntangibleFilterParameters(dadpt.SelectCommand)
        ' The select command needs the transaction for the same reason as the delete. Without it,
        ' Fill would throw and the save would roll back.
        dadpt.SelectCommand.Transaction = trnSave
        dadpt.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")

        ' The upper bound NonEmptyRowCount - 2 leaves out the last non-empty row. With 10
        ' non-empty rows, i runs from 0 to 8 and nine rows are inserted. With zero or one
        ' non-empty row, nothing is inserted, yet the delete still commits and the stored set
        ' becomes empty.
        For i = 0 To sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2
            drIntangible = dt.NewRow
            ' Each new row is stamped with the same four key values used by the delete and the
            ' loaders, so a later load or save finds it.
            drIntangible("CompanyID") = intCompanyID
            drIntangible("FY") = strFY
            drIntangible("YearDetail") = lblFY.Text
            drIntangible("ReportType") = intNatureOfReport
            drIntangible("CompanyTotalIntangibleAssetsMember") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 0).Text
            drIntangible("SubMember") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 1).Text
            drIntangible("MemberName") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 2).Text
            drIntangible("NatureOfOtherIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 3).Text
            ' Columns 4 to 18 go to the gross fields, 19 to 32 to the amortisation fields, and 33
            ' and 34 to the net carrying amounts. The grid's column order must stay in step with
            ' this mapping.
            drIntangible("GrossIntangibleAssets-Opening") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 4).Text
            drIntangible("GrossAdditionsThroughInternalDevelopment") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 5).Text
            drIntangible("GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 6).Text
            drIntangible("GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 7).Text
            drIntangible("GrossAdditionsToIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 8).Text
            drIntangible("GrossRevaluationIncreaseDecreaseIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 9).Text
            drIntangible("GrossDisposalsIntangibleAssetsThroughDemergers") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 10).Text
            drIntangible("GrossDisposalsIntangibleAssetsOthers") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 11).Text
            drIntangible("GrossDisposalsIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 12).Text
            drIntangible("GrossRetirementsOfIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 13).Text
            drIntangible("GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 14).Text
            drIntangible("GrossOtherAdjustmentsIntangibleAssetsOthers") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 15).Text
            drIntangible("GrossOtherAdjustmentsIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 16).Text
            drIntangible("GrossChangesInIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 17).Text
            drIntangible("GrossIntangibleAssets-Closing") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 18).Text

            drIntangible("AmortIntangibleAssets-Opening") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 19).Text
            drIntangible("AmortAmortizationIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 20).Text
            drIntangible("AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 21).Text
            drIntangible("AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 22).Text
            drIntangible("AmortRevaluationIncreaseDecreaseIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 23).Text
            drIntangible("AmortDisposalsIntangibleAssetsThroughDemergers") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 24).Text
            drIntangible("AmortDisposalsIntangibleAssetsOthers") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 25).Text
            drIntangible("AmortDisposalsIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 26).Text
            drIntangible("AmortRetirementsOfIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 27).Text
            drIntangible("AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 28).Text
            drIntangible("AmortOtherAdjustmentsIntangibleAssetsOthers") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 29).Text
            drIntangible("AmortOtherAdjustmentsIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 30).Text
            drIntangible("AmortChangesInIntangibleAssets") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 31).Text
            drIntangible("AmortIntangibleAssets-Closing") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 32).Text

            drIntangible("NetCarrying-Opening") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 33).Text

            drIntangible("NetCarrying-Closing") = sprInTangibleAssetsDetails_Sheet1.Cells.Get(i, 34).Text
            ' Rows added this way are in the Added state. Update inserts only those rows.
            dt.Rows.Add(drIntangible)
        Next

        Dim daCommand As New SqlCommandBuilder
        ' The builder derives the insert from the adapter's Select * command, so every stored
        ' column is included.
        daCommand = New SqlCommandBuilder(dadpt)
        dadpt.InsertCommand = daCommand.GetInsertCommand()
        ' The generated insert must also carry the transaction, or Update fails on the pending
        ' transaction.
        dadpt.InsertCommand.Transaction = trnSave
        ' Update runs the insert once for each Added row. A failure on any row jumps to FunErr
        ' before the commit.
        dadpt.Update(dt)
        ' The commit happens only after every insert has succeeded. blnSaved becomes True only at
        ' this point.
        trnSave.Commit()
        blnSaved = True
FunExit:
        ' Both the success path and the error path pass through here, so exactly one of the two
        ' messages appears.
        If blnSaved = True Then MsgBox("Saved Successfully") Else MsgBox("Data not Saved")
        Exit Sub
FunErr:
        LogError(Err.Description, "frmNotesIntangibleAssets-SaveInTangibleAssetsDetails")
        ' Logs first, then rolls back, so the delete and any inserts already sent are undone
        ' together.
        RollbackTransaction(trnSave, "frmNoteIntangibleAssets - RollbackTransaction")
        Resume FunExit
    End Sub
    ''' <summary>
    ''' Only hides the details group box. Grid contents and stored data are left as they are.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        grpIntangibleAssetDetails.Visible = False
    End Sub
    Private Sub btnPreviewIntangibleAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewIntangibleAsset.Click
        ' Prints the details grid with a title that includes the current financial year.
        PrintSpreadSheet(sprInTangibleAssetsDetails, "Disclosure Of InTangible Assets Abstract For F.Y." & strFY, "GalreRen XBRL")
    End Sub
    Private Sub sprInformationOnMaterialIndividualIntangibleAssetsTable_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInformationOnMaterialIndividualIntangibleAssetsTable.CellDoubleClick
        ' Columns 0 and 1 hold the key texts the loader matches on, so double-clicking them does
        ' nothing.
        If e.Column <> 0 And Not e.Column = 1 Then
            XBRLCostAudit.LoadExcelData(sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub sprAdditionalInformationIntangibleAssets_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAdditionalInformationIntangibleAssets.CellDoubleClick
        ' Columns 0 to 2 hold the three key texts used to match stored rows, so they are excluded
        ' here.
        If e.Column <> 0 And Not e.Column = 1 And Not e.Column = 2 Then
            XBRLCostAudit.LoadExcelData(sprAdditionalInformationIntangibleAssets_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub sprInTangibleAssetsDetails_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprInTangibleAssetsDetails.CellDoubleClick
        ' Column 0 holds the first key text, and double-clicking it does nothing.
        If e.Column = 0 Then Exit Sub
        ' A red cell has its value reset, its colour returned to white and its note cleared before
        ' the common call below.
        If sprInTangibleAssetsDetails_Sheet1.Cells(e.Row, e.Column).BackColor = Color.Red Then
            Select Case e.Column
                Case 4 'Gross Closing
                    ' The value at the clicked row's index in dblGrossClosing is rounded to two
                    ' places, for example 1234.567 becomes 1234.57. That collection needs an
                    ' element for every row that can turn red here, or ElementAt throws.
                    sprInTangibleAssetsDetails_Sheet1.Cells(e.Row, e.Column).Value = Math.Round(dblGrossClosing.ElementAt(e.Row), 2)
                Case 19 'Amort Closing
                    ' Column 19 takes its rounded value from dblAmortClosing in the same way. A
                    ' red cell in any other column only has its colour and note reset.
                    sprInTangibleAssetsDetails_Sheet1.Cells(e.Row, e.Column).Value = Math.Round(dblAmortClosing.ElementAt(e.Row), 2)
            End Select
            sprInTangibleAssetsDetails_Sheet1.Cells(e.Row, e.Column).BackColor = Color.White
            sprInTangibleAssetsDetails_Sheet1.Cells(e.Row, e.Column).Note = ""
        End If
        ' This call runs for every column except 0, whether or not the cell was red.
        XBRLCostAudit.LoadExcelData(sprInTangibleAssetsDetails_Sheet1, e.Row, e.Column)

    End Sub

End Class
