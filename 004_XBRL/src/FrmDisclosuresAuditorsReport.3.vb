' Code behind a form of grids that fills a spread sheet from saved database rows, sends grid
' double-clicks to LoadExcelData and sends delete buttons to DeleteTableDetails. Its validate
' buttons write messages into the grid on the shared frmValidation form and then show that form.
' The pieces share state through class-level members: the cnDraleTix connection, the
' blnLoadFromSave flag, the ValidationRow counter and frmValidation. Each validate handler follows
' the same order: it may recolour the cell behind the selected validation row, closes
' frmValidation, refills its grid through the checks and ValidateSheet or ValidateBSDetailTable,
' then shows it and brings it to the front.
Imports FarPoint.Win.Spread

Partial Public Class FrmDisclosuresAuditorsReport
    Inherits System.Windows.Forms.Form

#Region "Sub & Functions"


    ''' <summary>
    ''' Lays saved records across the sheet, one record per column: record 0 goes to column 1,
    ''' record 1 to column 2, and so on, while column 0 is never written. The incoming introw value
    ''' is reset to 0 before use, so callers cannot choose a starting record.
    ''' </summary>
    Public Sub LoadHorizontalSpreadDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)


        ' Any runtime error jumps to L1, which logs it and leaves through L0 with blnLoadFromSave
        ' still False.
        On Error GoTo L1


        Dim ds As New DataSet
        Dim dtDetail As New DataTable
        Dim ColumnNameToSave As String
        Dim rowdetails As DataRow
        Dim j As Integer


        ' Cleared first so that it stays False on an error or an empty result and becomes True
        ' only after every record has been written.
        blnLoadFromSave = False
        ' A closed or broken shared connection is replaced with a new one from
        ' strRegConnectionString before the query.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Company ID and report type are joined into the SQL text as numbers; the two year values
        ' go in as parameters. Note that @YearDetail gets the FY argument, while @FY gets the
        ' class-level strFY.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString + " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString + " Order by ID"

        Dim adp As SqlClient.SqlDataAdapter
        adp = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' If(x, "") turns Nothing into an empty string, so each parameter is given a value instead
        ' of Nothing.
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.Fill(ds, TableNameToSave)
        dtDetail = ds.Tables(TableNameToSave)
        ' With no saved rows the sheet is left untouched and blnLoadFromSave stays False.
        If dtDetail.Rows.Count <= 0 Then
            Exit Sub
        End If

        Dim y As Integer = 1
        introw = 0
        While introw <= dtDetail.Rows.Count - 1
            rowdetails = dtDetail.Rows(introw)

            With Spread
                For j = 0 To .RowCount - 1
                    ' Cells with either of these two back colours are skipped; the second colour
                    ' is the one the validate handlers paint onto flagged cells.
                    If Spread.Cells(j, y).BackColor <> Color.FromArgb(224, 224, 224) AndAlso Spread.Cells(j, y).BackColor <> Color.FromArgb(192, 192, 255) Then
                        ' The database column for row j is read from the row header tag of
                        ' sprAuditorOpinion_Sheet1, whatever sheet was passed. Row j of Spread
                        ' must therefore line up with row j of that sheet, and a tag naming a
                        ' column missing from the table raises an error that ends the load.
                        ColumnNameToSave = sprAuditorOpinion_Sheet1.RowHeader.Rows(j).Tag.Trim

                        ' Rich text cells receive the field through Value and other cells through
                        ' Text. A DBNull field becomes an empty string in both cases.
                        If TypeOf (Spread.Cells(j, y).CellType) Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            Spread.Cells(j, y).Value = IIf(IsDBNull(rowdetails(ColumnNameToSave)), "", rowdetails(ColumnNameToSave))
                        Else
                            Spread.Cells(j, y).Text = IIf(IsDBNull(rowdetails(ColumnNameToSave)), "", rowdetails(ColumnNameToSave))
                        End If

                    End If
                Next
            End With

            introw = introw + 1
            y = y + 1

        End While

        blnLoadFromSave = True

L0:         Exit Sub
' Resume L0 clears the error state and leaves the sub after logging.
L1:         LogError(Err.Description, "frmDisclosureAuditorsReport_LoadHorizontalSpreadDetails")
            Resume L0
    End Sub


#End Region

    Private Sub SprDetailsAuditor_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsAuditor.CellDoubleClick
        ' Passes the sheet and the clicked cell to LoadExcelData.
        LoadExcelData(SprDetailsAuditor_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprAuditorOpinion_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAuditorOpinion.CellDoubleClick
        ' Column 0 holds the row labels, so double-clicks there do nothing.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprAuditorOpinion_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprDisclosure_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDisclosure.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprDisclosure_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteAuditorOpinion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAuditorOpinion.Click
        ' Pairs this grid with its saved table; the final argument is 1 here and 0 for the
        ' details-regarding-auditors grid.
        DeleteTableDetails(sprAuditorOpinion_Sheet1, DiscloserFY, "DetailsAuditorOpinionFY12", 1)
    End Sub

    Private Sub btnDeleteDetailsRegardingAuditors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsRegardingAuditors.Click
        DeleteTableDetails(SprDetailsAuditor_Sheet1, DiscloserFY, "DetailsAuditorFY12", 0)
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click

        If blnValidateData = True Then
            ' Column 4 of the selected validation row holds the source row index (written as
            ' i.ToString in the opinion checks). That row's label cell in column 0 is painted the
            ' flag colour.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' The validation form is closed before ValidateSheet fills it and shown only afterwards.
        ValidateSheet(sprDisclosure_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub btnValidateDataDetailsRegardingAuditors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDetailsRegardingAuditors.Click

        ' An entirely empty details grid gets a message and no validation run.
        If SprDetailsAuditor_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter data and then Validate")
            Exit Sub
        End If
        If blnValidateData = True Then
            ' Here column 5 of the validation row supplies the column as well, and the cell is
            ' reset to white instead of being flagged.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If
        frmValidation.Close()
        ValidateBSDetailTable(SprDetailsAuditor_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataAuditorOpinion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataAuditorOpinion.Click

        Dim i, j As Integer
        Dim blnDataPresent As Boolean

        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        '*******************Validating that the data is entered in atleast one column of given member*************'

        For i = 0 To sprAuditorOpinion_Sheet1.NonEmptyRowCount - 1
            For j = 1 To sprAuditorOpinion_Sheet1.ColumnCount - 1
                If sprAuditorOpinion_Sheet1.Cells(i, j).Text <> "" Then
                    blnDataPresent = True
                    Exit For
                End If
            Next
            ' The outer loop stops once any non-blank cell in columns 1 and up has been found. For
            ' example, text only in cell (3, 2) sets blnDataPresent on row 3.
            If blnDataPresent Then Exit For
        Next

        If blnDataPresent = False Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If


        '*******************Validating that the data is entered in atleast one column of given member*************'

        frmValidation.Close()

        For i = 0 To sprAuditorOpinion_Sheet1.NonEmptyRowCount - 1

            Select Case i
                ' These row indices are mandatory: such a row is reported when all of columns 1 to
                ' 4 are blank. Other rows skip this check.
                Case 0, 4, 8, 13, 14, 15, 16, 17, 18, 19, 20, 23, 24, 25, 26, 31, 32, 33, 34, 35, 36, 37, 38
                    If sprAuditorOpinion_Sheet1.Cells(i, 1).Text = "" And sprAuditorOpinion_Sheet1.Cells(i, 2).Text = "" And sprAuditorOpinion_Sheet1.Cells(i, 3).Text = "" And sprAuditorOpinion_Sheet1.Cells(i, 4).Text = "" Then
                        ' ValidationRow is not reset in this handler, so new messages are appended
                        ' after the current position. The validation grid grows by one row
                        ' whenever that position passes its last row.
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprAuditorOpinion_Sheet1.Cells(i, 0).Text)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "It is Mandatory"
                        ' Storing the source row index lets the recolour step at the top of the
                        ' validate handlers find this row again.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                        ' The row is resized to fit the wrapped message text.
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow += 1
                    End If
                Case Else

            End Select

            ' Only one of columns 1 to 4 may hold text in a row. The ElseIf chain starts from the
            ' first filled column and reports a conflict if any other column is filled. For
            ' example, text in columns 1 and 3 gives one message from the first branch. A row
            ' therefore produces at most one such message.
            If sprAuditorOpinion_Sheet1.Cells(i, 1).Text <> "" Then
                If sprAuditorOpinion_Sheet1.Cells(i, 2).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 3).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 4).Text <> "" Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprAuditorOpinion_Sheet1.Cells(i, 0).Text)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "In case a line item is provided for any member then the same line item cannot be provided against any other member i.e For any element, value of only one member can be entered"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow += 1
                End If
            ElseIf sprAuditorOpinion_Sheet1.Cells(i, 2).Text <> "" Then
                If sprAuditorOpinion_Sheet1.Cells(i, 1).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 3).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 4).Text <> "" Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprAuditorOpinion_Sheet1.Cells(i, 0).Text)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "In case a line item is provided for any member then the same line item cannot be provided against any other member i.e For any element, value of only one member can be entered"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow += 1
                End If
            ElseIf sprAuditorOpinion_Sheet1.Cells(i, 3).Text <> "" Then
                If sprAuditorOpinion_Sheet1.Cells(i, 1).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 2).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 4).Text <> "" Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprAuditorOpinion_Sheet1.Cells(i, 0).Text)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "In case a line item is provided for any member then the same line item cannot be provided against any other member i.e For any element, value of only one member can be entered"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow += 1
                End If
            ElseIf sprAuditorOpinion_Sheet1.Cells(i, 4).Text <> "" Then
                If sprAuditorOpinion_Sheet1.Cells(i, 1).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 2).Text <> "" Or sprAuditorOpinion_Sheet1.Cells(i, 3).Text <> "" Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = Trim(sprAuditorOpinion_Sheet1.Cells(i, 0).Text)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "In case a line item is provided for any member then the same line item cannot be provided against any other member i.e For any element, value of only one member can be entered"
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow += 1
                End If
            End If
        Next

        ' Column 2's width is added to column 1 and column 2 is hidden, giving the long messages
        ' more room.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False

        ' The detail-table validation then runs on the same grid and may add further messages
        ' before the form is shown.
        ValidateBSDetailTable(sprAuditorOpinion_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()


    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The context-menu item removes the active row only when the details-regarding-auditors
        ' grid has focus.
        If Me.ActiveControl.Equals(SprDetailsAuditor) = True Then
            SprDetailsAuditor_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    Private Sub btnViewDisclosure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDisclosure.Click

        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        ' The caption combines this form's title with strFY, and the disclosure text is copied
        ' across as RTF so its formatting is kept.
        frmDisclosure.Text = " Disclosure : " + Me.Text + " For F.Y. " + strFY
        frmDisclosure.rtxtDisclosure.Rtf = Me.rtxtDisclosure.Rtf

    End Sub

    Private Sub sprDisclosure_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDisclosure.CellClick

    End Sub

End Class
