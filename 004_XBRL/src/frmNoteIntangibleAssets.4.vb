' Two save routines each replace the stored rows for one grid on this form with the grid's current
' contents. The key is the company, the fiscal year, the year shown in lblFY and the report type,
' all read from DRALETIX. Each routine opens a transaction on the shared connection
' DRALETIX.cnDraleTix, deletes the matching rows and loads the now-empty result to get the table's
' columns. It then adds one DataRow per grid row, inserts them through a command builder and
' commits. Any error jumps to a handler that logs it, rolls back and resumes at a message box
' whose text depends on DRALETIX.blnSaved.
Imports System.Data.SqlClient
Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the additional-information grid; the delete, select and insert all run on one
    ''' transaction, so after a rollback the previously stored rows are still there.
    ''' </summary>
    Private Sub SaveAdditionalInformationIntangibleAssets()
        On Error GoTo ErrHandler1
        Dim DaFixed As New SqlDataAdapter
        Dim DsFixed As New DataSet
        Dim DtTableFixed As New DataTable
        Dim DtRowFixed As DataRow
        Dim ColIndex As Integer
        Dim cmdDeleteIntangible As New SqlCommand
        Dim trnSave As SqlTransaction = Nothing

        ' Cleared first so any error before the commit ends at the "Data not Saved" message.
        DRALETIX.blnSaved = False

        DRALETIX.StrSql = "Delete From [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets]" _
           & " Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY" _
            & " And YearDetail =@YearDetail" _
            & " And ReportType =" & DRALETIX.intNatureOfReport.ToString
        ' BeginTransaction needs cnDraleTix to be open already; the transaction is created only
        ' after the delete text is built, and the delete command joins it.
        trnSave = DRALETIX.cnDraleTix.BeginTransaction()
        cmdDeleteIntangible = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trnSave)
        cmdDeleteIntangible.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        cmdDeleteIntangible.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmdDeleteIntangible.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets]" _
            & " Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY" _
            & " And YearDetail =@YearDetail" _
            & " And ReportType =" & DRALETIX.intNatureOfReport.ToString

        DaFixed = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        DaFixed.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        DaFixed.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' SqlClient rejects a command on a connection with a pending local transaction unless the
        ' command carries that transaction, so the adapter's select must be given trnSave.
        DaFixed.SelectCommand.Transaction = trnSave
        ' The rows were just deleted inside the same transaction, so Fill returns no rows and
        ' serves only to give DtTableFixed the table's column schema; "Tangible" is just the
        ' DataSet key.
        DaFixed.Fill(DsFixed, "Tangible")
        DtTableFixed = DsFixed.Tables("Tangible")
        With sprAdditionalInformationIntangibleAssets_Sheet1
            ' Copies rows 0 through NonEmptyRowCount - 1, for example rows 0, 1 and 2 when the
            ' count is 3; a count of 0 skips the loop, so the commit leaves no rows stored for
            ' this key.
            For RowIndex As Integer = 0 To .NonEmptyRowCount - 1
                DtRowFixed = DtTableFixed.NewRow
                DtRowFixed("CompanyID") = DRALETIX.intCompanyID
                DtRowFixed("FY") = DRALETIX.strFY
                DtRowFixed("YearDetail") = lblFY.Text
                DtRowFixed("ReportType") = DRALETIX.intNatureOfReport

                DtRowFixed("CompanyTotalIntangibleAssetsMember") = .Cells(RowIndex, 0).Text
                DtRowFixed("SubMember") = .Cells(RowIndex, 1).Text
                DtRowFixed("MemberName") = .Cells(RowIndex, 2).Text

                DtRowFixed("UsefulLivesOrAmortizationRatesIntangibleAssets") = .Cells(RowIndex, 3).Text
                ' When the copied text is not blank, the cell's border is set back to
                ' LineBorderOriginalCell.
                If DtRowFixed("UsefulLivesOrAmortizationRatesIntangibleAssets") <> "" Then
                    .Cells(RowIndex, 3).Border = LineBorderOriginalCell
                End If

                DtRowFixed("DescriptionOfAmortizationMethodUsed") = .Cells(RowIndex, 4).Text
                If DtRowFixed("DescriptionOfAmortizationMethodUsed") <> "" Then
                    .Cells(RowIndex, 4).Border = LineBorderOriginalCell
                End If

                ' A blank cell is stored as an empty string; otherwise the cell's Value is stored
                ' instead of its display Text, so a typed value such as a number or date reaches
                ' the column unformatted.
                If .Cells(RowIndex, 5).Text.Trim = "" Then
                    DtRowFixed("AmountOfReductionOrIncreaseToIntangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock") = .Cells(RowIndex, 5).Text.Trim
                Else
                    DtRowFixed("AmountOfReductionOrIncreaseToIntangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock") = .Cells(RowIndex, 5).Value
                End If

                If .Cells(RowIndex, 6).Text.Trim = "" Then
                    DtRowFixed("DateOfSuchReductionOrIncreaseToIntangibleAssetsExplanatoryTextBlock") = .Cells(RowIndex, 6).Text.Trim
                Else
                    DtRowFixed("DateOfSuchReductionOrIncreaseToIntangibleAssetsExplanatoryTextBlock") = .Cells(RowIndex, 6).Value
                End If

                DtRowFixed("DescriptionOfReasonsForPresumptionOfUsefulLifeOfIntangibleAssetsForMoreThan10Years") = .Cells(RowIndex, 7).Text

                DtRowFixed("DescriptionOfFactorsThatPlayedSignificantRoleInDeterminingUsefulLifeOfMoreThan10Years") = .Cells(RowIndex, 8).Text

                DtRowFixed("CarryingAmountOfIntangibleAssetsRestrictionsOnTitle") = .Cells(RowIndex, 9).Text

                DtRowFixed("DescriptionOfExistenceOfRestrictionsOnTitleIntangibleAssets") = .Cells(RowIndex, 10).Text

                DtRowFixed("CarryingAmountOfIntangibleAssetsPledgedAsSecurity") = .Cells(RowIndex, 11).Text
                DtRowFixed("ContractualCommitmentsForAcquisitionOfIntangibleAssets") = .Cells(RowIndex, 12).Text

                DtTableFixed.Rows.Add(DtRowFixed)
            Next
        End With
        ' The builder derives the INSERT from the adapter's select. Every row in DtTableFixed was
        ' added as new, so Update issues only inserts. The generated command must be given the
        ' transaction by hand, like the select.
        Dim cb As New SqlCommandBuilder(DaFixed)
        DaFixed.InsertCommand = cb.GetInsertCommand()
        DaFixed.InsertCommand.Transaction = trnSave
        DaFixed.Update(DtTableFixed)
        ' Commits only after every insert succeeds; blnSaved is set after the commit so the
        ' message reflects the committed state.
        trnSave.Commit()
        DRALETIX.blnSaved = True
' Reached both on normal completion and through Resume from the error handler.
ErrHandler:

        If (DRALETIX.blnSaved) Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
        On Error GoTo 0
        Exit Sub
' Error path: the description is logged and trnSave is rolled back. Resume then clears the error
' and continues at ErrHandler, where blnSaved is still False.
ErrHandler1:
        Call Errors.LogError(Err.Description, "frmNotesIntangibleAssets-SaveAdditionalInformationIntangibleAssets")
        Call RollbackTransaction(trnSave, "frmNoteIntangibleAssets - RollbackTransaction")
        Resume ErrHandler
    End Sub

    ''' <summary>
    ''' Same delete, reload, insert and commit sequence for the material individual intangible
    ''' assets grid, whose five columns are all stored as text.
    ''' </summary>
    Private Sub SaveInformationOnMaterialIndividualIntangibleAssetsTable()
        On Error GoTo ErrHandler1
        Dim DaFixed As New SqlDataAdapter
        Dim DsFixed As New DataSet
        Dim DtTableFixed As New DataTable
        Dim DtRowFixed As DataRow
        Dim ColIndex As Integer
        Dim cmdDeleteFixed As New SqlCommand
        Dim trnSave As SqlTransaction = Nothing

        ' Reset so that a failure at any later step reports "Data not Saved".
        DRALETIX.blnSaved = False
        DRALETIX.StrSql = "Delete From [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets]" _
           & " Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY" _
            & " And YearDetail =@YearDetail" _
            & " And ReportType =" & DRALETIX.intNatureOfReport.ToString
        ' The delete, the schema load and the inserts below all share this transaction.
        trnSave = DRALETIX.cnDraleTix.BeginTransaction()
        cmdDeleteFixed = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trnSave)
        cmdDeleteFixed.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        cmdDeleteFixed.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmdDeleteFixed.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets]" _
            & " Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY" _
            & " And YearDetail =@YearDetail" _
            & " And ReportType =" & DRALETIX.intNatureOfReport.ToString

        DaFixed = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        DaFixed.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        DaFixed.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' Required for the same reason as in the first routine: the connection has a pending
        ' transaction.
        DaFixed.SelectCommand.Transaction = trnSave
        DaFixed.Fill(DsFixed, "Intangible")
        DtTableFixed = DsFixed.Tables("Intangible")

        With sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1
            ' One new row per grid row up to NonEmptyRowCount; an empty grid commits only the
            ' delete.
            For RowIndex As Integer = 0 To .NonEmptyRowCount - 1
                DtRowFixed = DtTableFixed.NewRow
                DtRowFixed("CompanyID") = DRALETIX.intCompanyID
                DtRowFixed("FY") = DRALETIX.strFY
                DtRowFixed("YearDetail") = lblFY.Text
                DtRowFixed("ReportType") = DRALETIX.intNatureOfReport

                ' Grid columns 0 to 4 map in order to the member, name, description, carrying
                ' amount and remaining amortization period columns.
                DtRowFixed("MaterialIndividualIntangibleAssetsMember") = .Cells(RowIndex, 0).Text
                DtRowFixed("MemberName") = .Cells(RowIndex, 1).Text
                DtRowFixed("DescriptionOfMaterialIntangibleAsset") = .Cells(RowIndex, 2).Text
                DtRowFixed("CarryingAmountOfMaterialIntangibleAsset") = .Cells(RowIndex, 3).Text
                DtRowFixed("RemainingAmortizationPeriodOfMaterialIntangibleAsset") = .Cells(RowIndex, 4).Text

                DtTableFixed.Rows.Add(DtRowFixed)
            Next
        End With
        ' The insert command is generated from the select's columns and bound to the open
        ' transaction before Update runs.
        Dim cb As New SqlCommandBuilder(DaFixed)
        DaFixed.InsertCommand = cb.GetInsertCommand()
        DaFixed.InsertCommand.Transaction = trnSave
        DaFixed.Update(DtTableFixed)
        trnSave.Commit()
        DRALETIX.blnSaved = True
' Shared by success and by Resume from ErrHandler1; the flag chooses the message.
ErrHandler:
        If (DRALETIX.blnSaved) Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
        On Error GoTo 0
        Exit Sub
' Logs under this routine's name, rolls back the transaction and resumes at the message, which
' then reads "Data not Saved".
ErrHandler1:
        Call Errors.LogError(Err.Description, "frmNotesIntangibleAssets-SaveInformationOnMaterialIndividualIntangibleAssetsTable")
        Call RollbackTransaction(trnSave, "frmNoteIntangibleAssets - RollbackTransaction")
        Resume ErrHandler
    End Sub
End Class
