' Loads the saved additional disclosures on tangible assets for the current company, financial
' year, year detail and report type into the additional-info grid. First, an update re-keys stored
' rows whose member is ComputerEquipmentsMember but whose axis is OfficeEquipmentMember. Then a
' select reads every matching row into a DataTable. Each filled grid row is matched to a table row
' on the text of columns 0 to 2, and the values found are copied into columns 3 to 18. Borders are
' styled using the same row of the main tangible-assets grid. All of this depends on form-level
' state (StrSql, cnDraleTix, intCompanyID, strFY, intNatureOfReport, lblFY) being set beforehand.
Imports System.Data.SqlClient

Partial Public Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    Private Sub LoadTangibleAssetAddInfo()
        ' Any failure, whether in the update, the fill or a missing column, jumps to err_Handler.
        ' The error is logged and the sub returns with the grid possibly only partly filled, so no
        ' exception reaches the caller.
        On Error GoTo err_Handler
        Dim CmdTangibleForAdd As New SqlClient.SqlDataAdapter
        Dim dsTangibleForAdd As New DataSet
        Dim dtTangibleForAdd As New DataTable

        ' This runs before the select so that re-keyed rows match a grid row whose column 0 says
        ' ComputerEquipmentsMember. For example, a row with axis OfficeEquipmentMember and member
        ' ComputerEquipmentsMember gets axis ComputerEquipmentsMember, and its member stays the
        ' same.
        StrSql = "Update [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Set ClassesOfTangibleAssetsAxis='ComputerEquipmentsMember' " &
                        " Where CompanyID=@CompanyID And FY=@FY And YearDetail =@YearDetail" &
                        " And ReportType =@ReportType And MemberName='ComputerEquipmentsMember' And ClassesOfTangibleAssetsAxis='OfficeEquipmentMember'"
        Dim CmdUpdate As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' The update and the select filter on the same four values, with YearDetail taken from the
        ' label's displayed text, so both statements touch the same set of rows.
        CmdUpdate.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdUpdate.Parameters.AddWithValue("@FY", strFY)
        CmdUpdate.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        CmdUpdate.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' ExecuteNonQuery needs cnDraleTix to be open already, unlike Fill below, which opens a
        ' closed connection itself.
        CmdUpdate.ExecuteNonQuery()

        ' Order By ID means the table holds rows in ID order, so when several rows share a key,
        ' the lookup below uses the one with the lowest ID.
        StrSql = "Select * From [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Where CompanyID=@CompanyID And FY=@FY And YearDetail =@YearDetail" &
                 " And ReportType =@ReportType Order By ID"
        CmdTangibleForAdd = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        CmdTangibleForAdd.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        CmdTangibleForAdd.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        CmdTangibleForAdd.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        CmdTangibleForAdd.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        CmdTangibleForAdd.Fill(dsTangibleForAdd, "Tangible")
        dtTangibleForAdd = dsTangibleForAdd.Tables("Tangible")
        Dim drTangibleForAdd As DataRow

        Dim rCount As Integer
        Dim strSearch As String
        ' The loop runs up to the last non-empty row. A row with no matching record is skipped and
        ' keeps whatever text it already shows, because nothing here clears it.
        For rCount = 0 To sprTangibleAdditionalInfo_Sheet1.NonEmptyRowCount - 1
            ' Builds a DataTable filter from the grid's own key cells. For example, cells A, B and
            ' an empty third cell give ClassesOfTangibleAssetsAxis='A' And MemberName='B' And
            ' SubClassesOfTangibleAssetsAxis =''.
            strSearch = "ClassesOfTangibleAssetsAxis='" & sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 0).Text & "' And MemberName='" & sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 1).Text & "' And SubClassesOfTangibleAssetsAxis ='" & sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 2).Text & "'"

            If dtTangibleForAdd.Select(strSearch).Length > 0 Then
                drTangibleForAdd = dtTangibleForAdd.Select(strSearch)(0)
                ' A DBNull value becomes an empty string. Any other value is written through the
                ' cell's Text, so it shows in string form.
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 3).Text = IIf(IsDBNull(drTangibleForAdd.Item("DepreciationMethodTangibleAssets")) = True, "", drTangibleForAdd.Item("DepreciationMethodTangibleAssets"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 4).Text = IIf(IsDBNull(drTangibleForAdd.Item("UsefulLivesOrDepreciationRatesTangibleAssets")) = True, "", drTangibleForAdd.Item("UsefulLivesOrDepreciationRatesTangibleAssets"))
                ' Only the first 68 rows take their border from the main grid. Rows from 68 onward
                ' keep the border they already had.
                If rCount < 68 Then
                    ' If the main grid has a value in column 4 of the same row, cells 3 and 4 are
                    ' marked with the value border, and otherwise they get the original border.
                    If sprTangibleAssets_Sheet1.Cells(rCount, 4).Text <> "" Then
                        sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 3).Border = LineBorderValueCell
                        sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 4).Border = LineBorderValueCell
                    Else
                        sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 3).Border = LineBorderOriginalCell
                        sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 4).Border = LineBorderOriginalCell
                    End If
                End If
                ' A cell that already holds text goes back to the original border, overriding the
                ' step above. For example, if the main grid shows a value and cell 3 is empty,
                ' cell 3 keeps the value border; once cell 3 holds text, it reverts.
                If Not sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 3).Text = "" Then
                    sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 3).Border = LineBorderOriginalCell
                End If
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 5).Text = IIf(IsDBNull(drTangibleForAdd.Item("DescriptionOfJustificationForUsingHigherRatesOfDepreciationThanPrescribedRate")) = True, "", drTangibleForAdd.Item("DescriptionOfJustificationForUsingHigherRatesOfDepreciationThanPrescribedRate"))
                If Not sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 4).Text = "" Then
                    sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 4).Border = LineBorderOriginalCell
                End If
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 6).Text = IIf(IsDBNull(drTangibleForAdd.Item("ExplanationOfBasisForRevaluationOnSystematicBasis")) = True, "", drTangibleForAdd.Item("ExplanationOfBasisForRevaluationOnSystematicBasis"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 7).Text = IIf(IsDBNull(drTangibleForAdd.Item("ExplanationOfRevaluationMethodsTangibleAssets")) = True, "", drTangibleForAdd.Item("ExplanationOfRevaluationMethodsTangibleAssets"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 8).Text = IIf(IsDBNull(drTangibleForAdd.Item("NatureOfIndicesUsedInRevaluation")) = True, "", drTangibleForAdd.Item("NatureOfIndicesUsedInRevaluation"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 9).Text = IIf(IsDBNull(drTangibleForAdd.Item("YearOfAppraisalMade")) = True, "", drTangibleForAdd.Item("YearOfAppraisalMade"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 10).Text = IIf(IsDBNull(drTangibleForAdd.Item("DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets")) = True, "", drTangibleForAdd.Item("DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 11).Text = IIf(IsDBNull(drTangibleForAdd.Item("AdditionalDepreciationOnRevaluedAmountOfTangibleAssetsDisclosedSeparatelyIfMaterial")) = True, "", drTangibleForAdd.Item("AdditionalDepreciationOnRevaluedAmountOfTangibleAssetsDisclosedSeparatelyIfMaterial"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 12).Text = IIf(IsDBNull(drTangibleForAdd.Item("TangibleAssetsCarryingAmountOfAssetsRetiredFromActiveUse")) = True, "", drTangibleForAdd.Item("TangibleAssetsCarryingAmountOfAssetsRetiredFromActiveUse"))
                ' Columns 13 and 14 are set through Value rather than Text, so the cell keeps the
                ' stored object instead of its string form.
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 13).Value = IIf(IsDBNull(drTangibleForAdd.Item("AmountOfReductionOrIncreaseToTangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock")) = True, "", drTangibleForAdd.Item("AmountOfReductionOrIncreaseToTangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 14).Value = IIf(IsDBNull(drTangibleForAdd.Item("DateOfSuchReductionOrIncreaseToTangibleAssetsExplanatoryTextBlock")) = True, "", drTangibleForAdd.Item("DateOfSuchReductionOrIncreaseToTangibleAssetsExplanatoryTextBlock"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 15).Text = IIf(IsDBNull(drTangibleForAdd.Item("DescriptionOfExistenceOfRestrictionsOnTitleTangibleAssets")) = True, "", drTangibleForAdd.Item("DescriptionOfExistenceOfRestrictionsOnTitleTangibleAssets"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 16).Text = IIf(IsDBNull(drTangibleForAdd.Item("TangibleAssetsPurchasedOnHirePurchase")) = True, "", drTangibleForAdd.Item("TangibleAssetsPurchasedOnHirePurchase"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 17).Text = IIf(IsDBNull(drTangibleForAdd.Item("TangibleAssetsJointlyOwnedByEnterpriseAndAccountedForOnProRataBasis")) = True, "", drTangibleForAdd.Item("TangibleAssetsJointlyOwnedByEnterpriseAndAccountedForOnProRataBasis"))
                sprTangibleAdditionalInfo_Sheet1.Cells(rCount, 18).Text = IIf(IsDBNull(drTangibleForAdd.Item("ExpenditureIncurredOnAccountOfTangibleAssetsInCourseOfConstructionOrAcquisition")) = True, "", drTangibleForAdd.Item("ExpenditureIncurredOnAccountOfTangibleAssetsInCourseOfConstructionOrAcquisition"))

            End If
        Next
' Both the normal path and the error path leave the sub through this label.
exit_Handler:
        Exit Sub
err_Handler:
        LogError(Err.Description, "frmNotesTangibleAssets-LoadTangibleAssetAddInfo")
        Resume exit_Handler
    End Sub
End Class
