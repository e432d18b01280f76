' Loads and saves the tangible-asset schedule in the sprTangibleAssets grid, one database row per
' grid row, for the company, FY, year detail and report type held in form state. Loading matches
' each grid row to a stored row by the three text keys in columns 0 to 2 and copies 27 stored
' values into columns 3 to 29, while setting borders on the sprTangibleAdditionalInfo sheet.
' Saving deletes the stored rows for that key and inserts one per grid row, all inside one
' transaction. Both need cnDraleTix to be open already, and the key columns must match between a
' save and the next load. The other handlers hide the details group, print the grid, and let a
' double-click accept a computed value in a red-flagged cell.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills columns 3 to 29 of existing grid rows from the table. It never adds rows, and grid
    ''' rows with no stored match keep whatever text they already hold.
    ''' </summary>
    Private Sub LoadTangibleAssetDetails()

        ' Any failure jumps to Err_Trap, which logs it and leaves the grid filled only up to the
        ' row that failed.
        On Error GoTo Err_Trap
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmd As New SqlCommand

        'Updating Office Equipment Class Name  to Computer & Office  equiments
        StrSql = "Update [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Set ClassesOfTangibleAssetsAxis='ComputerEquipmentsMember' " & _
                       " Where CompanyID=" & intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & intNatureOfReport.ToString & " And MemberName='ComputerEquipmentsMember' And ClassesOfTangibleAssetsAxis='OfficeEquipmentMember'"
        ' Runs on every load and commits on its own, outside any transaction. It comes before the
        ' select so that rows stored under the OfficeEquipmentMember axis match grid rows whose
        ' column 0 holds ComputerEquipmentsMember.
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", strFY)
        ' The year detail is read from the label text, so the label must already show the year
        ' before this method runs.
        cmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmd.ExecuteNonQuery()

        ' Order By ID puts rows in insertion order. Where a key repeats, the first match below is
        ' the earliest saved row.
        StrSql = "Select * From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where CompanyID=" & intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & intNatureOfReport.ToString & " Order By ID"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")
        Dim dr As DataRow, i As Integer
        Dim strCondition As String
        ' With a NonEmptyRowCount of 10, i runs from 0 to 8, so the last non-empty grid row is
        ' never looked up. Saving uses the same bound.
        For i = 0 To sprTangibleAssets_Sheet1.NonEmptyRowCount - 2
            ' Builds a DataTable filter from the three key cells. All three must equal the stored
            ' text exactly for the row to match.
            strCondition = "ClassesOfTangibleAssetsAxis='" & sprTangibleAssets_Sheet1.Cells(i, 0).Text & "' And MemberName='" & sprTangibleAssets_Sheet1.Cells(i, 1).Text & "' And SubClassesOfTangibleAssetsAxis ='" & sprTangibleAssets_Sheet1.Cells(i, 2).Text & "'"
            If dt.Select(strCondition).Length > 0 Then
                ' Only the first match is used. Any duplicate rows for the same key are ignored.
                dr = dt.Select(strCondition)(0)
                ' IIf turns a database null into an empty cell. Otherwise the stored value is put
                ' into the cell's Text.
                sprTangibleAssets_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dr("NatureOfOtherTangibleAssets")), "", dr("NatureOfOtherTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dr("GrossTangibleAssets-Opening")), "", dr("GrossTangibleAssets-Opening"))

                ' A cell counts as holding a value unless its text is empty or exactly "0.00".
                ' Text such as "0" still counts as a value.
                If sprTangibleAssets_Sheet1.Cells(i, 4).Text <> "" And sprTangibleAssets_Sheet1.Cells(i, 4).Text <> "0.00" Then

                    sprTangibleAdditionalInfo_Sheet1.Cells(i, 3).Border = LineBorderValueCell
                    sprTangibleAdditionalInfo_Sheet1.Cells(i, 4).Border = LineBorderValueCell
                    ' Rows repeat in groups of three, so the remainder of i divided by 3 picks
                    ' total row 69, 70 or 71. For example, i = 7 gives remainder 1 and marks row
                    ' 70. The listed values stop at 66, 64 and 65.
                    Select Case i
                        Case 0, 3, 6, 9, 12, 15, 18, 21, 24, 27, 30, 33, 36, 39, 42, 45, 48, 51, 54, 57, 60, 63, 66
                            sprTangibleAdditionalInfo_Sheet1.Cells(69, 3).Border = LineBorderValueCell
                            sprTangibleAdditionalInfo_Sheet1.Cells(69, 4).Border = LineBorderValueCell

                        Case 1, 4, 7, 10, 13, 16, 19, 22, 25, 28, 31, 34, 37, 40, 43, 46, 49, 52, 55, 58, 61, 64
                            sprTangibleAdditionalInfo_Sheet1.Cells(70, 3).Border = LineBorderValueCell
                            sprTangibleAdditionalInfo_Sheet1.Cells(70, 4).Border = LineBorderValueCell

                        Case 2, 5, 8, 11, 14, 17, 20, 23, 26, 29, 32, 35, 38, 41, 44, 47, 50, 53, 56, 59, 62, 65
                            sprTangibleAdditionalInfo_Sheet1.Cells(71, 3).Border = LineBorderValueCell
                            sprTangibleAdditionalInfo_Sheet1.Cells(71, 4).Border = LineBorderValueCell
                    End Select

                Else
                    ' A row without a value gets the original border back. Row 69, 70 or 71 is not
                    ' reset here, so it keeps a value border set by another row.
                    sprTangibleAdditionalInfo_Sheet1.Cells(i, 3).Border = LineBorderOriginalCell
                    sprTangibleAdditionalInfo_Sheet1.Cells(i, 4).Border = LineBorderOriginalCell
                End If

                sprTangibleAssets_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dr("GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets")), "", dr("GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dr("GrossAcquisitionsThroughBusinessCombinationsTangibleAssets")), "", dr("GrossAcquisitionsThroughBusinessCombinationsTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dr("GrossRevaluationIncreaseDecreaseTangibleAssets")), "", dr("GrossRevaluationIncreaseDecreaseTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 8).Text = IIf(IsDBNull(dr("GrossDisposalsTangibleAssetsThroughDemergers")), "", dr("GrossDisposalsTangibleAssetsThroughDemergers"))
                sprTangibleAssets_Sheet1.Cells(i, 9).Text = IIf(IsDBNull(dr("GrossDisposalsTangibleAssetsOthers")), "", dr("GrossDisposalsTangibleAssetsOthers"))
                sprTangibleAssets_Sheet1.Cells(i, 10).Text = IIf(IsDBNull(dr("GrossDisposalsTangibleAssets")), "", dr("GrossDisposalsTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 11).Text = IIf(IsDBNull(dr("GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets")), "", dr("GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 12).Text = IIf(IsDBNull(dr("GrossOtherAdjustmentsTangibleAssetsOthers")), "", dr("GrossOtherAdjustmentsTangibleAssetsOthers"))
                sprTangibleAssets_Sheet1.Cells(i, 13).Text = IIf(IsDBNull(dr("GrossOtherAdjustmentsTangibleAssets")), "", dr("GrossOtherAdjustmentsTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 14).Text = IIf(IsDBNull(dr("GrossChangesInTangibleAssets")), "", dr("GrossChangesInTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 15).Text = IIf(IsDBNull(dr("GrossTangibleAssets-Closing")), "", dr("GrossTangibleAssets-Closing"))
                sprTangibleAssets_Sheet1.Cells(i, 16).Text = IIf(IsDBNull(dr("DeprTangibleAssets-Opening")), "", dr("DeprTangibleAssets-Opening"))
                sprTangibleAssets_Sheet1.Cells(i, 17).Text = IIf(IsDBNull(dr("DeprDepreciationTangibleAssets")), "", dr("DeprDepreciationTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 18).Text = IIf(IsDBNull(dr("DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets")), "", dr("DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 19).Text = IIf(IsDBNull(dr("DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets")), "", dr("DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 20).Text = IIf(IsDBNull(dr("DeprDisposalsTangibleAssetsThroughDemergers")), "", dr("DeprDisposalsTangibleAssetsThroughDemergers"))
                sprTangibleAssets_Sheet1.Cells(i, 21).Text = IIf(IsDBNull(dr("DeprDisposalsTangibleAssetsOthers")), "", dr("DeprDisposalsTangibleAssetsOthers"))
                sprTangibleAssets_Sheet1.Cells(i, 22).Text = IIf(IsDBNull(dr("DeprDisposalsTangibleAssets")), "", dr("DeprDisposalsTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 23).Text = IIf(IsDBNull(dr("DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets")), "", dr("DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 24).Text = IIf(IsDBNull(dr("DeprOtherAdjustmentsTangibleAssetsOthers")), "", dr("DeprOtherAdjustmentsTangibleAssetsOthers"))
                sprTangibleAssets_Sheet1.Cells(i, 25).Text = IIf(IsDBNull(dr("DeprOtherAdjustmentsTangibleAssets")), "", dr("DeprOtherAdjustmentsTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 26).Text = IIf(IsDBNull(dr("DeprChangesInTangibleAssets")), "", dr("DeprChangesInTangibleAssets"))
                sprTangibleAssets_Sheet1.Cells(i, 27).Text = IIf(IsDBNull(dr("DeprTangibleAssets-Closing")), "", dr("DeprTangibleAssets-Closing"))
                sprTangibleAssets_Sheet1.Cells(i, 28).Text = IIf(IsDBNull(dr("NetCarrying-Opening")), "", dr("NetCarrying-Opening"))
                sprTangibleAssets_Sheet1.Cells(i, 29).Text = IIf(IsDBNull(dr("NetCarrying-Closing")), "", dr("NetCarrying-Closing"))
            End If
        Next
' Shared exit for normal completion and for the error path after logging.
Exit_Proc:
        Exit Sub
Err_Trap:
        LogError(Err.Description, "frmNotesTangibleAssets-LoadTangibleAssetDetails")
        Resume Exit_Proc
    End Sub

    ''' <summary>
    ''' Replaces every stored row for the current key with the grid contents. The delete and all
    ''' inserts commit together or not at all.
    ''' </summary>
    Private Sub SaveTangibleAssetDetails()
        On Error GoTo Err_Trap
        Dim da As New SqlClient.SqlDataAdapter  'we can use different names for DataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable  'This is the TABLE we are playing with.  This name should be from the database
        Dim cmd As New SqlCommand

        ' Starts as Nothing so that Err_Trap can be reached before the transaction exists. In that
        ' case Nothing is what gets passed on.
        Dim trans As SqlTransaction = Nothing

        ' Reset first so that any error before the commit makes Exit_Proc report failure.
        blnSaved = False

        ' Every row for this company, year and report type is deleted before the grid is written
        ' back. An error after this point jumps to Err_Trap, which rolls the delete back,
        ' and the user sees "Data not Saved".
        StrSql = "Delete From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where CompanyID=" & intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & intNatureOfReport.ToString
        ' BeginTransaction needs an open connection. The load method's ExecuteNonQuery has the
        ' same need.
        trans = cnDraleTix.BeginTransaction()
        ' Binding the delete to trans lets the rollback in Err_Trap restore the old rows.
        cmd = New SqlCommand(StrSql, cnDraleTix, trans)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmd.ExecuteNonQuery()

        ' Runs after the delete in the same transaction, so it normally returns no rows. It
        ' supplies the table schema for NewRow and the command the builder uses to generate the
        ' insert.
        StrSql = "Select * From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where CompanyID=" & intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & intNatureOfReport.ToString
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending local transaction unless the
        ' command is given that transaction.
        da.SelectCommand.Transaction = trans
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")
        Dim dr As DataRow, i As Integer
        ' Uses the same bound as loading, so the rows saved are exactly the rows that loading can
        ' match back.
        For i = 0 To sprTangibleAssets_Sheet1.NonEmptyRowCount - 2
            dr = dt.NewRow()
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = lblFY.Text
            dr("ReportType") = intNatureOfReport
            ' Columns 0 to 2 are saved as the key that LoadTangibleAssetDetails filters on.
            ' Changing what they hold breaks the match on reload.
            dr("ClassesOfTangibleAssetsAxis") = sprTangibleAssets_Sheet1.Cells(i, 0).Text
            dr("MemberName") = sprTangibleAssets_Sheet1.Cells(i, 1).Text
            dr("SubClassesOfTangibleAssetsAxis") = sprTangibleAssets_Sheet1.Cells(i, 2).Text
            ' Every value is stored as cell text, including empty text for blank cells.
            dr("NatureOfOtherTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 3).Text
            dr("GrossTangibleAssets-Opening") = sprTangibleAssets_Sheet1.Cells(i, 4).Text
            dr("GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 5).Text
            dr("GrossAcquisitionsThroughBusinessCombinationsTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 6).Text
            dr("GrossRevaluationIncreaseDecreaseTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 7).Text
            dr("GrossDisposalsTangibleAssetsThroughDemergers") = sprTangibleAssets_Sheet1.Cells(i, 8).Text
            dr("GrossDisposalsTangibleAssetsOthers") = sprTangibleAssets_Sheet1.Cells(i, 9).Text
            dr("GrossDisposalsTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 10).Text
            dr("GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 11).Text
            dr("GrossOtherAdjustmentsTangibleAssetsOthers") = sprTangibleAssets_Sheet1.Cells(i, 12).Text
            dr("GrossOtherAdjustmentsTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 13).Text
            dr("GrossChangesInTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 14).Text
            dr("GrossTangibleAssets-Closing") = sprTangibleAssets_Sheet1.Cells(i, 15).Text
            dr("DeprTangibleAssets-Opening") = sprTangibleAssets_Sheet1.Cells(i, 16).Text
            dr("DeprDepreciationTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 17).Text
            dr("DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 18).Text
            dr("DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 19).Text
            dr("DeprDisposalsTangibleAssetsThroughDemergers") = sprTangibleAssets_Sheet1.Cells(i, 20).Text
            dr("DeprDisposalsTangibleAssetsOthers") = sprTangibleAssets_Sheet1.Cells(i, 21).Text
            dr("DeprDisposalsTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 22).Text
            dr("DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 23).Text
            dr("DeprOtherAdjustmentsTangibleAssetsOthers") = sprTangibleAssets_Sheet1.Cells(i, 24).Text
            dr("DeprOtherAdjustmentsTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 25).Text
            dr("DeprChangesInTangibleAssets") = sprTangibleAssets_Sheet1.Cells(i, 26).Text
            dr("DeprTangibleAssets-Closing") = sprTangibleAssets_Sheet1.Cells(i, 27).Text
            dr("NetCarrying-Opening") = sprTangibleAssets_Sheet1.Cells(i, 28).Text
            dr("NetCarrying-Closing") = sprTangibleAssets_Sheet1.Cells(i, 29).Text
            ' Each added row is in the Added state, so da.Update sends only inserts.
            dt.Rows.Add(dr)
        Next

        Dim custCB As New SqlCommandBuilder

        ' The builder derives the INSERT from the select's table and columns. This is why the
        ' select above must name the whole table.
        custCB = New SqlCommandBuilder(da)
        da.InsertCommand = custCB.GetInsertCommand()
        ' The generated insert must join trans for the same reason the select did.
        da.InsertCommand.Transaction = trans
        ' Inserts one row per grid row through the generated command. A failing insert jumps to
        ' Err_Trap before the commit.
        da.Update(dt)
        trans.Commit()

        ' Set only after the commit succeeds, so the success message means the delete and inserts
        ' are both stored.
        blnSaved = True

Exit_Proc:
        ' Both the normal path and the error path end here, so the user always sees exactly one of
        ' the two messages.
        If blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
        Exit Sub
Err_Trap:
        LogError(Err.Description, "frmNotesTangibleAssets-SaveTangibleAssetDetails")
        ' Undoes the delete and any inserts already sent, so the earlier stored rows remain.
        RollbackTransaction(trans)
        Resume Exit_Proc
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Hides the details group without saving the grid.
        grpDetailsOfTangibleAssets.Visible = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Prints the tangible-assets grid with a title that includes the year shown in lblFY.
        PrintSpreadSheet(sprTangibleAssets, "Details of Tangible Assets For F.Y." & lblFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        Dim Column As Integer
        Column = e.Column
    End Sub

    Private Sub sprTangibleAdditionalInfo_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTangibleAdditionalInfo.CellDoubleClick

        If (e.Column <> 0 Or e.Column <> 1 Or e.Column <> 2) Then
        Else

        End If


    End Sub

    ''' <summary>
    ''' A red cell marks a flagged value. Double-clicking it accepts the computed figure and clears
    ''' the flag.
    ''' </summary>
    Private Sub sprTangibleAssets_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTangibleAssets.CellDoubleClick
        If (e.Column <> 0 Or e.Column <> 1 Or e.Column <> 2) Then
            If sprTangibleAssets_Sheet1.Cells(e.Row, e.Column).BackColor = Color.Red Then
                ' Column 4 holds the gross opening and column 16 the depreciation opening, as
                ' filled by the load method. Each takes the row's entry from the matching array,
                ' rounded to two places, so 1234.567 becomes 1234.57.
                Select Case e.Column
                    Case 4
                        sprTangibleAssets_Sheet1.Cells(e.Row, e.Column).Value = System.Math.Round(dblGrossClosing(e.Row), 2)
                    Case 16
                        sprTangibleAssets_Sheet1.Cells(e.Row, e.Column).Value = System.Math.Round(dblDeprClosing(e.Row), 2)
                End Select
                ' Runs for any red cell, so cells in other columns lose their red colour and note
                ' without any change to their value.
                sprTangibleAssets_Sheet1.Cells(e.Row, e.Column).BackColor = Color.White
                sprTangibleAssets_Sheet1.Cells(e.Row, e.Column).Note = ""
            End If
        End If
    End Sub


End Class
