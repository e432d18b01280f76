' Checks and fills the opening columns of the tangible-asset grid against the previous year's
' closing figures, and lists the problems in the shared frmValidation sheet. btnValidate_Click
' first recolours the grid row the user last picked in that list. It then compares columns 4 and
' 16 of each grid row with closing values read by position from the disclosure table. Finally it
' appends entries at the running ValidationRow pointer and shows the form. Each entry stores its
' grid row index in column 4, which the next click reads back. PopulateOpeningElement runs the
' same query to copy positive closing values into those columns, and the delete button acts on
' whichever grid is visible.
Imports System.Data.SqlClient
Partial Public Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' Any runtime error jumps to err, which logs it and leaves through Ex, so a failure
        ' part-way through skips showing frmValidation.
        On Error GoTo err
        If blnValidateData Then
            ' Column 4 of the active validation row holds a grid row index written by an earlier
            ' run. Indexes 0–2, 15–26, 30–38 and 45–47 get RGB(195,215,215) in column 0 and any
            ' other index gets white. For example, index 20 turns grey-teal and index 10 turns
            ' white.
            If (frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value >= 0 And frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value <= 2 _
                    Or (frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value >= 15 And frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value <= 26) _
                    Or (frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value >= 30 And frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value <= 38) _
                     Or (frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value >= 45 And frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value <= 47)) Then

                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Drawing.Color.FromArgb(195, 215, 215)
            Else
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Drawing.Color.White
            End If
        End If
        ' frmValidation is closed here so its list can be refilled and shown again at the end of
        ' the handler.
        frmValidation.Close()
        Dim ds As New DataSet
        Dim PrevYearData As New DataTable
        Dim i As Integer
        ' The previous-year comparison runs only when the disclosure year on screen equals the
        ' current financial year.
        If DiscloserFY = DRALETIX.strFY Then
            ' FY and YearDetail are passed as parameters, with Nothing sent as an empty string.
            ' Company and report type are joined in as numbers. The result is read by position, so
            ' result row n is checked against grid row n, and ORDER BY ID fixes that pairing.
            DRALETIX.StrSql = "Select [GrossTangibleAssets-Closing], [DeprTangibleAssets-Closing] From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where FY = @FY And CompanyID =" & DRALETIX.intCompanyID.ToString() & " And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & " Order by ID"
            Dim da As New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
            da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
            da.Fill(ds, "[Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]")
            PrevYearData = ds.Tables("[Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]")
            Dim dr As DataRow
            i = 0
            ' The upper bound NonEmptyRowCount - 2 keeps the last non-empty row out of the
            ' comparison. With 70 non-empty rows, indexes 0..68 are used, giving 69 slots in each
            ' array.
            ReDim dblGrossClosing(sprTangibleAssets_Sheet1.NonEmptyRowCount - 2)
            ReDim dblDeprClosing(sprTangibleAssets_Sheet1.NonEmptyRowCount - 2)
            If PrevYearData.Rows.Count > 0 Then
                ' The previous-year result is paired with the compared sheet rows. If it has
                ' fewer, the comparison stops after its last row and the validation list is shown.
                For i = 0 To sprTangibleAssets_Sheet1.NonEmptyRowCount - 2
                    If i >= PrevYearData.Rows.Count Then Exit For
                    dr = PrevYearData.Rows(i)
                    ' A DBNull closing value becomes 0 before Val turns it into a Double.
                    dblGrossClosing(i) = Val(IIf(IsDBNull(dr.Item("GrossTangibleAssets-Closing")), 0, dr.Item("GrossTangibleAssets-Closing")))
                    dblDeprClosing(i) = Val(IIf(IsDBNull(dr.Item("DeprTangibleAssets-Closing")), 0, dr.Item("DeprTangibleAssets-Closing")))

                    ' The cell is compared with the closing value rounded to two places. A closing
                    ' of 1234.567 becomes 1234.57, so a cell holding 1234.57 passes and 1234.56
                    ' turns red. The note still quotes the unrounded value.
                    If Not sprTangibleAssets_Sheet1.Cells(i, 4).Value = Math.Round(dblGrossClosing.ElementAt(i), 2) Then
                        sprTangibleAssets_Sheet1.Cells(i, 4).BackColor = Color.Red
                        sprTangibleAssets_Sheet1.Cells(i, 4).Note = "Current Year Opening should be equal to Previous Year Closing value, Previous Year Closing value for this member is '" & Val(dblGrossClosing.ElementAt(i)).ToString & "'. If you want to replace Current Year Opening with Previous Year Closing, please double click on cell otherwise check your Prevoius Year Data "
                        sprTangibleAssets_Sheet1.Cells(i, 4).NoteIndicatorColor = Color.Yellow
                        sprTangibleAssets_Sheet1.Cells(i, 4).NoteStyle = FarPoint.Win.Spread.NoteStyle.YellowPaperWithBlackText
                    Else
                        ' A match resets the colour and clears the note, so a cell corrected since
                        ' the last run is no longer flagged.
                        sprTangibleAssets_Sheet1.Cells(i, 4).BackColor = Color.White
                        sprTangibleAssets_Sheet1.Cells(i, 4).Note = ""
                    End If
                    ' This is the same check for accumulated depreciation in column 16. Its note
                    ' indicator is YellowGreen rather than Yellow.
                    If Not sprTangibleAssets_Sheet1.Cells(i, 16).Value = Math.Round(dblDeprClosing.ElementAt(i), 2) Then
                        sprTangibleAssets_Sheet1.Cells(i, 16).BackColor = Color.Red
                        sprTangibleAssets_Sheet1.Cells(i, 16).Note = "Current Year Opening should be equal to Previous Year Closing value, Previous Year Closing value for this member is '" & Val(dblDeprClosing.ElementAt(i)).ToString & "'. If you want to replace Current Year Opening with Previous Year Closing, please double click on cell otherwise check your Prevoius Year Data "
                        sprTangibleAssets_Sheet1.Cells(i, 16).NoteIndicatorColor = Color.YellowGreen
                        sprTangibleAssets_Sheet1.Cells(i, 16).NoteStyle = FarPoint.Win.Spread.NoteStyle.YellowPaperWithBlackText
                    Else
                        sprTangibleAssets_Sheet1.Cells(i, 16).BackColor = Color.White
                        sprTangibleAssets_Sheet1.Cells(i, 16).Note = ""
                    End If
                Next
            End If
        End If
        frmValidation.Close()

        ' Only the visible grid is validated, and the additional-info grid takes precedence.
        ' ValidateBSDetailTable gets the sheet and the disclosure year.
        If (sprTangibleAdditionalInfo.Visible = True) Then
            ValidateBSDetailTable(sprTangibleAdditionalInfo_Sheet1, DiscloserFY)
        ElseIf (sprTangibleAssets.Visible = True) Then
            ValidateBSDetailTable(sprTangibleAssets_Sheet1, DiscloserFY)

            ' The member-name column of the list is shown, and column 1 is narrowed by that
            ' column's width so the pair keeps the old total width.
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            ' This collects the red cells left by the comparison above. The loop runs one row past
            ' the compared range, so that last row is listed only if its cell is already red.
            For i = 0 To sprTangibleAssets_Sheet1.NonEmptyRowCount - 1
                If sprTangibleAssets_Sheet1.Cells(i, 4).BackColor = Color.Red Then
                    ' ValidationRow is the next free row of the list and continues from its
                    ' current value. The sheet grows by one row only when the pointer reaches
                    ' RowCount, so existing rows are overwritten first.
                    If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                        frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprTangibleAssets_Sheet1.Cells(i, 0).Text)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = sprTangibleAssets_Sheet1.Cells(i, 4).Note
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Tangible Assets-Opening -Gross carrying amount [Member]"
                    ' The grid row index is stored as text in column 4, and the colour reset at
                    ' the top of this handler reads it back.
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow = ValidationRow + 1
                End If

                ' Depreciation mismatches are listed as separate entries, so one grid row can
                ' produce two list rows.
                If sprTangibleAssets_Sheet1.Cells(i, 16).BackColor = Color.Red Then
                    If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                        frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprTangibleAssets_Sheet1.Cells(i, 0).Text)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = sprTangibleAssets_Sheet1.Cells(i, 16).Note
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Tangible Assets-Opening -Accumulated depreciation and impairment [Member]"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow = ValidationRow + 1
                End If
            Next
        End If

        ' Rows 66–68 are checked only when the additional-info grid is hidden.
        If Not sprTangibleAdditionalInfo.Visible Then
        ' Val of empty text is 0, so this test holds exactly when column 4 has any text while
        ' column 3 is empty.
        If (Val(sprTangibleAssets_Sheet1.Cells(66, 4).Text) > 0 Or sprTangibleAssets_Sheet1.Cells(66, 4).Text <> "") And sprTangibleAssets_Sheet1.Cells(66, 3).Text = "" Then
            If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprTangibleAssets_Sheet1.Cells(66, 0).Text)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Specify the naturer of other tangiblein tangible  asset for opening "
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Tangible Assets-Opening -Gross carrying amount [Member]"
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = "66"
            ' Unlike the comparison entries, these also record the grid column, 4, in column 5
            ' next to the row index in column 4.
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = "4"
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1

        End If
        ' This is the same check as row 66, applied to row 67.
        If (Val(sprTangibleAssets_Sheet1.Cells(67, 4).Text) > 0 Or sprTangibleAssets_Sheet1.Cells(67, 4).Text <> "") And sprTangibleAssets_Sheet1.Cells(67, 3).Text = "" Then
            If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprTangibleAssets_Sheet1.Cells(67, 0).Text)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Specify the naturer of other tangiblein tangible  asset for opening "
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Tangible Assets-Opening -Gross carrying amount [Member]"
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = "67"
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = "4"
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1
        End If
        ' This is the same check as row 66, applied to row 68.
        If (Val(sprTangibleAssets_Sheet1.Cells(68, 4).Text) > 0 Or sprTangibleAssets_Sheet1.Cells(68, 4).Text <> "") And sprTangibleAssets_Sheet1.Cells(68, 3).Text = "" Then
            If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprTangibleAssets_Sheet1.Cells(68, 0).Text)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Specify the naturer of other tangiblein tangible  asset for opening "
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Tangible Assets-Opening -Gross carrying amount [Member]"
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = "68"
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = "4"
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1
        End If

        End If

        ' The list is shown even when no entry was added.
        frmValidation.Show()
        frmValidation.BringToFront()

Ex:
        Exit Sub
err:
        ' The error is logged under a fixed context string, and Resume Ex leaves the sub without
        ' showing the form.
        LogError(Err.Description, "frmNotesTangibleAssets-SaveTangibleAssetDetails-btnValidate_Click")
        Resume Ex
    End Sub
    ''' <summary>
    ''' Fills the opening columns 4 and 16 of the assets grid from the previous year's closing
    ''' figures.
    ''' </summary>
    Private Sub PopulateOpeningElement()
        On Error GoTo Err
        Dim ds As New DataSet
        Dim PrevYearData As New DataTable
        Dim i As Integer
        ' This is the same query the validation uses, so values copied here are exactly what that
        ' check later compares against.
        DRALETIX.StrSql = "Select [GrossTangibleAssets-Closing], [DeprTangibleAssets-Closing] From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where FY = @FY And CompanyID =" & DRALETIX.intCompanyID.ToString() & " And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & " Order by ID"
        Dim da As New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        da.Fill(ds, "Table")
        PrevYearData = ds.Tables("Table")
        ' An empty previous-year result leaves the grid untouched.
        If PrevYearData.Rows.Count <= 0 Then Exit Sub
        Dim dr As DataRow
        ' The result is expected to have at least as many rows as the compared grid rows. A
        ' shorter result makes Rows(i) fail, and the error handler ends the loop, leaving the rows
        ' already filled in place.
        For i = 0 To sprTangibleAssets_Sheet1.NonEmptyRowCount - 2
            dr = PrevYearData.Rows(i)
            ' Only values greater than zero are copied. A null, zero or negative closing keeps the
            ' existing cell, so a closing of 0 does not overwrite an opening of 500.
            If Val(IIf(IsDBNull(dr.Item("GrossTangibleAssets-Closing")), 0, dr.Item("GrossTangibleAssets-Closing"))) > 0 Then
                sprTangibleAssets_Sheet1.Cells(i, 4).Value = Val(IIf(IsDBNull(dr.Item("GrossTangibleAssets-Closing")), 0, dr.Item("GrossTangibleAssets-Closing")))
            End If
            If Val(IIf(IsDBNull(dr.Item("DeprTangibleAssets-Closing")), 0, dr.Item("DeprTangibleAssets-Closing"))) > 0 Then
                sprTangibleAssets_Sheet1.Cells(i, 16).Value = Val(IIf(IsDBNull(dr.Item("DeprTangibleAssets-Closing")), 0, dr.Item("DeprTangibleAssets-Closing")))
            End If
        Next
Ext:

        Exit Sub
Err:
        ' The error is logged, and Resume Ext leaves the sub. Values copied before the error stay
        ' in the grid.
        LogError(Err.Description, "frmNotesIntangibleAssets-PopulateOpeningElement")
        Resume Ext
    End Sub
    Private Sub btnDeleteDisclosureOfTangibleAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDisclosureOfTangibleAssets.Click
        ' The same visibility rule as in validation picks the grid and its table. Both calls pass
        ' 3 as the last argument.
        If sprTangibleAdditionalInfo.Visible = True Then
            DeleteTableDetails(sprTangibleAdditionalInfo_Sheet1, DiscloserFY, "Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", 3)
        Else
            DeleteTableDetails(sprTangibleAssets_Sheet1, DiscloserFY, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", 3)
        End If
    End Sub

    Private Sub sprNotes_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick

    End Sub

End Class
