' Validates, fills and deletes the intangible-assets disclosure grids, and reports problems in the
' shared frmValidation window. The validate handler first restores the highlight on the row picked
' earlier in the validation window and closes that window. It then checks the details grid's
' opening columns against the prior year's closing figures from the database and marks each
' mismatch red with a note. Next it lists every red cell and every unnamed opening item as
' validation rows and reopens the window. ValidationRow is shared state that each appended row
' advances. PopulateOpeningElement runs the same prior-year query but copies the closing values
' into the opening columns instead of comparing them.
Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

#Region "Disclosure Of Intangible Assets"

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' Column 4 of the selected validation row holds a sheet row index that was written when
        ' the issue was listed. That row's first cell is repainted before the window is closed and
        ' rebuilt.
        If blnValidateData Then
            Dim objReportedRow As Object = frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value
            ' Only the listed row indexes (0–3, 8, 9, 12, 13, 22–32, 38–43) get the shaded tint,
            ' and every other row goes back to white. For example, index 25 is tinted, while index
            ' 5 becomes white.
            If (objReportedRow >= 0 AndAlso objReportedRow <= 3) OrElse objReportedRow = 8 OrElse objReportedRow = 9 OrElse objReportedRow = 12 OrElse objReportedRow = 13 OrElse (objReportedRow >= 22 AndAlso objReportedRow <= 32) OrElse (objReportedRow >= 38 AndAlso objReportedRow <= 43) Then
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(195, 215, 215)
            Else
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.White
            End If
        End If
        frmValidation.Close()
        ' From here on, any runtime error jumps to Line1, so the validation window is not shown
        ' again after a failure.
        On Error GoTo Line1
        Dim ds As New DataSet, dt As New DataTable
        ' The prior-year comparison runs only when the disclosure year equals the current FY and
        ' the details grid is on screen.
        If DiscloserFY = strFY Then
            If sprInTangibleAssetsDetails.Visible = True Then
                StrSql = "Select [GrossIntangibleAssets-Closing], [AmortIntangibleAssets-Closing] From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12]"
                ' FY and YearDetail are bound as parameters, while the company and report-type
                ' integers are concatenated into the text. Ordering by ID lets the i-th record
                ' line up with the i-th sheet row by position.
                StrSql = StrSql & " Where FY = @FY And CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail"
                StrSql = StrSql & " And ReportType =" & intNatureOfReport.ToString & " Order by ID"
                Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                da.Fill(ds, "[Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12]")
                dt = ds.Tables("[Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12]")
                Dim i As Integer = 0
                ' Each array gets one slot per non-empty sheet row except the last. For example,
                ' 45 non-empty rows give indexes 0 to 43.
                ReDim dblGrossClosing(sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2)
                ReDim dblAmortClosing(sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2)
                Dim dRow As DataRow

                If dt.Rows.Count > 0 Then
                    ' Only sheet rows that have a matching prior-year row by position are
                    ' compared.
                    For i = 0 To Math.Min(sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2, dt.Rows.Count - 1)
                        dRow = dt.Rows(i)
                        ' A null closing value becomes 0, so a blank prior-year figure is compared
                        ' as zero.
                        dblGrossClosing(i) = Val(IIf(IsDBNull(dRow.Item("GrossIntangibleAssets-Closing")), 0, dRow.Item("GrossIntangibleAssets-Closing")))
                        dblAmortClosing(i) = Val(IIf(IsDBNull(dRow.Item("AmortIntangibleAssets-Closing")), 0, dRow.Item("AmortIntangibleAssets-Closing")))

                        ' Column 4 holds the gross opening amount and is compared with the prior
                        ' closing rounded to 2 decimals. For example, a closing of 1234.567 rounds
                        ' to 1234.57, so an opening of 1234.57 passes. A mismatch turns the cell
                        ' red with a hover tip, and a match clears both the colour and the note.
                        If sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).Value <> Math.Round(dblGrossClosing(i), 2) Then
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).BackColor = Color.Red
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).Note = "Current Year Opening should be equal to Previous Year Closing value, the mismatch cell shown with red color, please Double click on red cell to replace the value with Previous Year Closing, Otherwise check previous year data"
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).NoteIndicatorColor = Color.Yellow
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).NoteStyle = FarPoint.Win.Spread.NoteStyle.CellTip
                        Else
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).BackColor = Color.White
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).Note = ""
                        End If
                        ' Column 19 gets the same check against the accumulated amortization
                        ' closing.
                        If sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).Value <> Math.Round(dblAmortClosing(i), 2) Then
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).BackColor = Color.Red
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).Note = "Current Year Opening should be equal to Previous Year Closing value, the mismatch cell shown with red color, please Double click on red cell to replace the value with Previous Year Closing, Otherwise check previous year data"
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).NoteIndicatorColor = Color.Yellow
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).NoteStyle = FarPoint.Win.Spread.NoteStyle.CellTip
                        Else
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).BackColor = Color.White
                            sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).Note = ""
                        End If
                    Next
                End If
            End If
        End If

        ' ValidateBSDetailTable runs on the visible grid before the red cells are appended. Column
        ' 1 of the report is narrowed by the width of column 2, so showing column 2 keeps the
        ' overall width the same.
        If sprInTangibleAssetsDetails.Visible = True Then
            ValidateBSDetailTable(sprInTangibleAssetsDetails_Sheet1, DiscloserFY)
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For intRow As Integer = 0 To sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 1
                ' The check reads only BackColor, so a cell that is red for any reason gets
                ' listed. Column 4 of the report row stores the sheet row index, which the next
                ' validate click reads back to restore that row's tint.
                If sprInTangibleAssetsDetails_Sheet1.Cells(intRow, 4).BackColor = Color.Red Then
                    ' The report sheet grows by one row only when ValidationRow has reached its
                    ' current end.
                    If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = sprInTangibleAssetsDetails_Sheet1.Cells(intRow, 0).Text
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = sprInTangibleAssetsDetails_Sheet1.Cells(intRow, 4).Note
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Intangible assets at beginning of period-Gross carrying amount [Member]"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                    ValidationRow += 1
                End If
                If sprInTangibleAssetsDetails_Sheet1.Cells(intRow, 19).BackColor = Color.Red Then
                    If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = sprInTangibleAssetsDetails_Sheet1.Cells(intRow, 0).Text
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = sprInTangibleAssetsDetails_Sheet1.Cells(intRow, 19).Note
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Intangible assets at beginning of period-Accumulated amortization and impairment [Member]"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                    ValidationRow += 1
                End If
            Next
        Else
            ' When the details grid is hidden, only the material individual assets grid is
            ' checked, with no opening-balance comparison.
            ValidateBSDetailTable(sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1, DiscloserFY)
        End If

        ' For rows from index 38 up to the second-to-last non-empty row, an opening amount entered
        ' in column 4 with a blank column 3 is reported. Column 5 of the report row records the
        ' value "4".
        For i As Int16 = 38 To sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2
            If sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).Text <> "" Or Val(sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).Text) > 0 Then
                If sprInTangibleAssetsDetails_Sheet1.Cells(i, 3).Text = "" Then
                    If ValidationRow = frmValidation.sprvalidation_Sheet1.RowCount Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = sprInTangibleAssetsDetails_Sheet1.Cells(i, 0).Text
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Specify the naturer of other Intangible asset for opening "
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = "Intangible assets at beginning of period-Accumulated amortization and impairment [Member]"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = "4"
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                    ValidationRow += 1
                End If
            End If
        Next
        ' The window is shown even when no rows were appended.
        frmValidation.Show()
        frmValidation.BringToFront()
ExitLine:
        Exit Sub
Line1:
        ' The error is logged with the routine name, and execution resumes at ExitLine so the
        ' handler returns normally.
        LogError(Err.Description, "frmNotesIntangibleAssets-btnValidate_Click")
        Resume ExitLine
    End Sub

    ''' <summary>
    ''' Only positive prior-year closing values are written. An opening cell is left as it is when
    ''' the matching closing is null, zero or negative. When the query returns no records, the
    ''' routine exits without touching the grid.
    ''' </summary>
    Private Sub PopulateOpeningElement()
        On Error GoTo linetrap
        Dim ds As New DataSet, dt As New DataTable
        StrSql = "Select [GrossIntangibleAssets-Closing], [AmortIntangibleAssets-Closing] From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12]"
        StrSql = StrSql & " Where FY = @FY And CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail"
        StrSql = StrSql & " And ReportType =" & intNatureOfReport.ToString & " Order by ID"
        Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        da.Fill(ds, "Table")
        dt = ds.Tables("Table")
        Dim i As Integer = 0
        Dim dRow As DataRow
        If dt.Rows.Count <= 0 Then Exit Sub
        ' Record i feeds sheet row i, for every non-empty row except the last. An error at any row
        ' is logged by linetrap and stops the loop, and rows already written keep their new
        ' values.
        For i = i To sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2
            dRow = dt.Rows(i)
            If Val(IIf(IsDBNull(dRow.Item("GrossIntangibleAssets-Closing")), 0, dRow.Item("GrossIntangibleAssets-Closing"))) > 0 Then
                sprInTangibleAssetsDetails_Sheet1.Cells(i, 4).Value = Val(IIf(IsDBNull(dRow.Item("GrossIntangibleAssets-Closing")), 0, dRow.Item("GrossIntangibleAssets-Closing")))
            End If
            If Val(IIf(IsDBNull(dRow.Item("AmortIntangibleAssets-Closing")), 0, dRow.Item("AmortIntangibleAssets-Closing"))) > 0 Then
                sprInTangibleAssetsDetails_Sheet1.Cells(i, 19).Value = Val(IIf(IsDBNull(dRow.Item("AmortIntangibleAssets-Closing")), 0, dRow.Item("AmortIntangibleAssets-Closing")))
            End If
        Next
ExitLine:
        Exit Sub
linetrap:
        LogError(Err.Description, "frmNotesIntangibleAssets-PopulateOpeningElement")
        Resume ExitLine
    End Sub

    ''' <summary>
    ''' Visibility is tested in order, and the details grid is the fallback. Each branch passes its
    ''' own table name and trailing integer (3, 2 or 3) to DeleteTableDetails.
    ''' </summary>
    Private Sub btnDeleteDisclosureOfInTangibleAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDisclosureOfInTangibleAssets.Click
        If sprAdditionalInformationIntangibleAssets.Visible = True Then
            DeleteTableDetails(sprAdditionalInformationIntangibleAssets_Sheet1, DiscloserFY, "Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", 3)
        ElseIf sprInformationOnMaterialIndividualIntangibleAssetsTable.Visible = True Then
            DeleteTableDetails(sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1, DiscloserFY, "Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", 2)
        Else
            DeleteTableDetails(sprInTangibleAssetsDetails_Sheet1, DiscloserFY, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", 3)
        End If
    End Sub

    ''' <summary>
    ''' The cell named by the selected validation row is repainted with a fixed colour before the
    ''' window closes. ValidateSheet then checks the main intangible-assets sheet, and the window is
    ''' reopened with its results.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidateSheet(sprIntangibleAssets_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
#End Region

End Class
