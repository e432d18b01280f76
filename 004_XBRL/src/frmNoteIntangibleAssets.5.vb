' Loads the saved intangible-asset disclosure for one company, financial year, year detail and
' report type into the details spreadsheet. Each grid row is matched to a record by its three key
' columns. Cell borders on the additional-information sheet are then set from the opening gross
' amount. The query text, connection, company id, year and report type come from state not
' declared in this method, so it must be set before the call.
Imports System.Data.SqlClient

Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills only rows that have a matching record. A row with no match keeps whatever text it
    ''' already holds, so stale values from an earlier load are not cleared here.
    ''' </summary>
    Private Sub LoadIntangibleAssetDetails()
        ' Any failure, such as a connection error, a missing column name in dRow.Item or a
        ' malformed filter, jumps to ErrHandler. The error is logged and the method exits, and
        ' cells filled before the failure stay filled.
        On Error GoTo ErrHandler
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dRow As DataRow
        Dim strSearch As String
        Dim intRow As Integer
        ' Rows arrive ordered by ID, and the lookup below always takes the first match. If several
        ' records share the same key triple, the earliest one in that order is shown.
        strSql = "Select * From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where CompanyID=@CompanyID And FY=@FY And YearDetail =@YearDetail And ReportType =@ReportType Order By ID"
        Dim cmdData As New SqlDataAdapter(strSql, cnDraleTix)
        cmdData.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdData.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        ' YearDetail is read from the label's text, so lblFY must already show the year detail the
        ' user is working on.
        cmdData.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmdData.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Fill opens and closes the connection itself when it is closed. An empty result simply
        ' leaves the grid untouched, because no filter ever matches.
        cmdData.Fill(ds, "Intangible")
        dt = ds.Tables("Intangible")
        With sprInTangibleAssetsDetails_Sheet1
            ' Stops at NonEmptyRowCount - 2, so the last non-empty row is never looked up. For
            ' example, with 46 non-empty rows only rows 0 to 44 are filled.
            For intRow = 0 To .NonEmptyRowCount - 2
                ' The key is matched against the displayed cell text of columns 0, 1 and 2. The
                ' filter compares these exactly with the stored member, sub-member and member-name
                ' values.
                strSearch = "CompanyTotalIntangibleAssetsMember='" & .Cells(intRow, 0).Text & "' And SubMember='" & .Cells(intRow, 1).Text & "' And MemberName ='" & .Cells(intRow, 2).Text & "'"
                If dt.Select(strSearch).Length > 0 Then
                    dRow = dt.Select(strSearch)(0)
                    ' IIf evaluates both branches, but a DBNull value is replaced by an empty
                    ' string, so a null column shows as blank rather than failing the Text
                    ' assignment.
                    .Cells(intRow, 3).Text = IIf(IsDBNull(dRow.Item("NatureOfOtherIntangibleAssets")), "", dRow.Item("NatureOfOtherIntangibleAssets"))
                    .Cells(intRow, 4).Text = IIf(IsDBNull(dRow.Item("GrossIntangibleAssets-Opening")), "", dRow.Item("GrossIntangibleAssets-Opening"))
                    ' The check compares the formatted text, so only a blank cell or exactly
                    ' "0.00" counts as empty. For example, "0" would still count as filled.
                    If .Cells(intRow, 4).Text <> "" And .Cells(intRow, 4).Text <> "0.00" Then
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells(intRow, 3).Border = LineBorderValueCell
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells(intRow, 4).Border = LineBorderValueCell
                        ' Besides the row itself, even rows also border row 44 and odd rows also
                        ' border row 45. For example, intRow 5 holding "1,200.00" borders rows 5
                        ' and 45, columns 3 and 4. Rows above 43 match neither case and border
                        ' only their own row.
                        Select Case intRow
                            Case 0, 2, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, 26, 28, 30, 32, 34, 36, 38, 40, 42
                                sprAdditionalInformationIntangibleAssets_Sheet1.Cells(44, 3).Border = LineBorderValueCell
                                sprAdditionalInformationIntangibleAssets_Sheet1.Cells(44, 4).Border = LineBorderValueCell
                            Case 1, 3, 5, 7, 9, 11, 13, 15, 17, 19, 21, 23, 25, 27, 29, 31, 33, 35, 37, 39, 41, 43
                                sprAdditionalInformationIntangibleAssets_Sheet1.Cells(45, 3).Border = LineBorderValueCell
                                sprAdditionalInformationIntangibleAssets_Sheet1.Cells(45, 4).Border = LineBorderValueCell
                        End Select

                    Else
                        ' Only the row's own cells are reset. Borders already set on rows 44 and
                        ' 45 by another row stay in place.
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells(intRow, 3).Border = LineBorderOriginalCell
                        sprAdditionalInformationIntangibleAssets_Sheet1.Cells(intRow, 4).Border = LineBorderOriginalCell
                    End If


                    ' Columns 5 to 18 hold the gross-carrying-amount movements, ending with the
                    ' closing balance in column 18, each in the column order the grid expects.
                    .Cells(intRow, 5).Text = IIf(IsDBNull(dRow.Item("GrossAdditionsThroughInternalDevelopment")), "", dRow.Item("GrossAdditionsThroughInternalDevelopment"))
                    .Cells(intRow, 6).Text = IIf(IsDBNull(dRow.Item("GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets")), "", dRow.Item("GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets"))
                    .Cells(intRow, 7).Text = IIf(IsDBNull(dRow.Item("GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets")), "", dRow.Item("GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets"))
                    .Cells(intRow, 8).Text = IIf(IsDBNull(dRow.Item("GrossAdditionsToIntangibleAssets")), "", dRow.Item("GrossAdditionsToIntangibleAssets"))
                    .Cells(intRow, 9).Text = IIf(IsDBNull(dRow.Item("GrossRevaluationIncreaseDecreaseIntangibleAssets")), "", dRow.Item("GrossRevaluationIncreaseDecreaseIntangibleAssets"))
                    .Cells(intRow, 10).Text = IIf(IsDBNull(dRow.Item("GrossDisposalsIntangibleAssetsThroughDemergers")), "", dRow.Item("GrossDisposalsIntangibleAssetsThroughDemergers"))
                    .Cells(intRow, 11).Text = IIf(IsDBNull(dRow.Item("GrossDisposalsIntangibleAssetsOthers")), "", dRow.Item("GrossDisposalsIntangibleAssetsOthers"))
                    .Cells(intRow, 12).Text = IIf(IsDBNull(dRow.Item("GrossDisposalsIntangibleAssets")), "", dRow.Item("GrossDisposalsIntangibleAssets"))
                    .Cells(intRow, 13).Text = IIf(IsDBNull(dRow.Item("GrossRetirementsOfIntangibleAssets")), "", dRow.Item("GrossRetirementsOfIntangibleAssets"))
                    .Cells(intRow, 14).Text = IIf(IsDBNull(dRow.Item("GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets")), "", dRow.Item("GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets"))
                    .Cells(intRow, 15).Text = IIf(IsDBNull(dRow.Item("GrossOtherAdjustmentsIntangibleAssetsOthers")), "", dRow.Item("GrossOtherAdjustmentsIntangibleAssetsOthers"))
                    .Cells(intRow, 16).Text = IIf(IsDBNull(dRow.Item("GrossOtherAdjustmentsIntangibleAssets")), "", dRow.Item("GrossOtherAdjustmentsIntangibleAssets"))
                    .Cells(intRow, 17).Text = IIf(IsDBNull(dRow.Item("GrossChangesInIntangibleAssets")), "", dRow.Item("GrossChangesInIntangibleAssets"))
                    .Cells(intRow, 18).Text = IIf(IsDBNull(dRow.Item("GrossIntangibleAssets-Closing")), "", dRow.Item("GrossIntangibleAssets-Closing"))

                    ' Columns 19 to 32 mirror the gross layout for accumulated amortisation and
                    ' impairment, from the opening balance through to the closing balance.
                    .Cells(intRow, 19).Text = IIf(IsDBNull(dRow.Item("AmortIntangibleAssets-Opening")), "", dRow.Item("AmortIntangibleAssets-Opening"))
                    .Cells(intRow, 20).Text = IIf(IsDBNull(dRow.Item("AmortAmortizationIntangibleAssets")), "", dRow.Item("AmortAmortizationIntangibleAssets"))
                    .Cells(intRow, 21).Text = IIf(IsDBNull(dRow.Item("AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets")), "", dRow.Item("AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets"))
                    .Cells(intRow, 22).Text = IIf(IsDBNull(dRow.Item("AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets")), "", dRow.Item("AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets"))
                    .Cells(intRow, 23).Text = IIf(IsDBNull(dRow.Item("AmortRevaluationIncreaseDecreaseIntangibleAssets")), "", dRow.Item("AmortRevaluationIncreaseDecreaseIntangibleAssets"))
                    .Cells(intRow, 24).Text = IIf(IsDBNull(dRow.Item("AmortDisposalsIntangibleAssetsThroughDemergers")), "", dRow.Item("AmortDisposalsIntangibleAssetsThroughDemergers"))
                    .Cells(intRow, 25).Text = IIf(IsDBNull(dRow.Item("AmortDisposalsIntangibleAssetsOthers")), "", dRow.Item("AmortDisposalsIntangibleAssetsOthers"))
                    .Cells(intRow, 26).Text = IIf(IsDBNull(dRow.Item("AmortDisposalsIntangibleAssets")), "", dRow.Item("AmortDisposalsIntangibleAssets"))
                    .Cells(intRow, 27).Text = IIf(IsDBNull(dRow.Item("AmortRetirementsOfIntangibleAssets")), "", dRow.Item("AmortRetirementsOfIntangibleAssets"))
                    .Cells(intRow, 28).Text = IIf(IsDBNull(dRow.Item("AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets")), "", dRow.Item("AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets"))
                    .Cells(intRow, 29).Text = IIf(IsDBNull(dRow.Item("AmortOtherAdjustmentsIntangibleAssetsOthers")), "", dRow.Item("AmortOtherAdjustmentsIntangibleAssetsOthers"))
                    .Cells(intRow, 30).Text = IIf(IsDBNull(dRow.Item("AmortOtherAdjustmentsIntangibleAssets")), "", dRow.Item("AmortOtherAdjustmentsIntangibleAssets"))
                    .Cells(intRow, 31).Text = IIf(IsDBNull(dRow.Item("AmortChangesInIntangibleAssets")), "", dRow.Item("AmortChangesInIntangibleAssets"))
                    .Cells(intRow, 32).Text = IIf(IsDBNull(dRow.Item("AmortIntangibleAssets-Closing")), "", dRow.Item("AmortIntangibleAssets-Closing"))
                    ' Net carrying amounts are loaded as stored in columns 33 and 34, not computed
                    ' from the gross and amortisation columns.
                    .Cells(intRow, 33).Text = IIf(IsDBNull(dRow.Item("NetCarrying-Opening")), "", dRow.Item("NetCarrying-Opening"))
                    .Cells(intRow, 34).Text = IIf(IsDBNull(dRow.Item("NetCarrying-Closing")), "", dRow.Item("NetCarrying-Closing"))
                End If
            Next
        End With
Exitsub:
        Exit Sub
ErrHandler:
        ' The logged location string identifies this method in the error log.
        LogError(Err.Description, "frmNotesIntangibleAssets-LoadIntangibleAssetDetails")
        ' Resume clears the error state and leaves through the single exit point.
        Resume Exitsub
    End Sub

End Class
