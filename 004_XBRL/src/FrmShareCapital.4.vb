' Checks and maintains the share capital grids on this form. The main validate handler compares
' the share details grid's opening rows with prior-year closing figures read from
' DetailsOfClassesOfShareCapitalFY12. It marks each mismatching cell red with a sticky note that
' carries the stored figure. It then copies every red cell of those rows into frmValidation's
' sheet, where column 4 holds the grid row so the entry can be traced back. Each validate handler
' first restores the colour of the grid row linked to the active validation row, then closes
' frmValidation, runs its checks and shows it again.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
Imports Extensibility

Partial Public Class frmShareCapital
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two passes against the database: row 51 of the grid is checked against 'ShareCapital-Closing
    ''' *' and row 27 against 'NumberOfSharesOutstanding-Closing *'. Each pass checks grid columns
    ''' 1–10 against the EquityShares1–10Member fields and grid columns 11–20 against the
    ''' PreferenceShares1–10Member fields. After that comes ValidateBSDetailTable, and last the red
    ''' cells are listed on frmValidation.
    ''' </summary>
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click

        Dim DS As New DataSet
        Dim DT As New DataTable

        Dim RowIndex As Integer, ColIndex As Integer
        Dim v_shares_outstanding As Double
        Dim v_DetailTableValue As Double
        Dim v_DetailTableValue_PriorYear As Double

        ' Column 4 of the active validation row holds a grid row index, written by the listing
        ' loop below. That row's caption cell on ActiveSheet is repainted lavender, and this link
        ' is read before frmValidation is closed.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()

        'Checking for the Current Year 'ShareCapital Opening' with the Last year 'ShareCapital Closing' value
        If DiscloserFY = strFY Then

            ' A closed or broken shared connection is replaced by a new one built from
            ' strRegConnectionString rather than reopened.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Prior-year figures are stored under the current FY and told apart by YearDetail =
            ' strPreviousYear. The element name is matched literally, including the trailing ' *'.
            ' CompanyID and ReportType are integers joined into the text, while FY and YearDetail
            ' go in as parameters.
            StrSql = "Select  * " & _
                     "From DetailsOfClassesOfShareCapitalFY12 " & _
                     "Where FY = @FY " & _
                     "And CompanyID =" & intCompanyID.ToString & " " & _
                     "And ReportType =" & intNatureOfReport.ToString & " " & _
                     "And ElementName = 'ShareCapital-Closing *'  And YearDetail = @YearDetail"

            Dim DA As New SqlDataAdapter(StrSql, cnDraleTix)
            ' If(x, "") keeps the parameter value from being Nothing, which SqlClient would not
            ' send as a value.
            DA.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
            DA.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
            DA.Fill(DS, "DetailsOfClassesOfShareCapitalFY12")
            DT = DS.Tables("DetailsOfClassesOfShareCapitalFY12")

            If DT.Rows.Count > 0 Then
                ' When several rows match, each one rewrites the same cells' colour and note, so
                ' the last row decides the outcome.
                For RowIndex = 0 To DT.Rows.Count - 1
                    For ColIndex = 1 To 10
                        ' DBNull reads as 0. Despite its name, v_DetailTableValue_PriorYear holds
                        ' the preference-share figure for grid column ColIndex + 10.
                        v_shares_outstanding = Val(IIf(IsDBNull(DT.Rows(RowIndex).Item("EquityShares" & ColIndex.ToString & "Member")) = True, 0, DT.Rows(RowIndex).Item("EquityShares" & ColIndex.ToString & "Member")))
                        v_DetailTableValue_PriorYear = Val(IIf(IsDBNull(DT.Rows(RowIndex).Item("PreferenceShares" & ColIndex.ToString & "Member")) = True, 0, DT.Rows(RowIndex).Item("PreferenceShares" & ColIndex.ToString & "Member")))
                        Dim serverElement As String = DT.Rows(RowIndex).Item("ElementName")
                        ' Example: EquityShares3Member = 1500.456 rounds to 1500.46. If cell
                        ' (51,3) holds 1500, the cell turns red and its note ends with ":1500.46".
                        If sprShareDetails_Sheet1.Cells(51, ColIndex).Value <> Round(v_shares_outstanding, 2) Then

                            sprShareDetails_Sheet1.Cells(51, ColIndex).BackColor = Color.Red
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(51, ColIndex).NoteIndicatorColor = Color.Yellow
                            sprShareDetails_Sheet1.Cells(51, ColIndex).NoteStyle = FarPoint.Win.Spread.NoteStyle.StickyNote
                            ' v_DetailTableValue only formats the expected figure into the note
                            ' text.
                            v_DetailTableValue = Round(v_shares_outstanding, 2)
                            sprShareDetails_Sheet1.Cells(51, ColIndex).Note = "Previous Year 'ShareCapital Closing' not matching with the Current Year 'ShareCapital Opening' Value, Please Double Click to Replace content with Correct Value :" & v_DetailTableValue

                        Else
                            ' A match resets the colour and note, so a later run clears flags
                            ' raised by an earlier one.
                            sprShareDetails_Sheet1.Cells(51, ColIndex).BackColor = Color.White
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(51, ColIndex).Note = ""
                        End If
                        ' Preference-share classes sit 10 columns to the right of the equity
                        ' classes.
                        If sprShareDetails_Sheet1.Cells(51, ColIndex + 10).Value <> Round(v_DetailTableValue_PriorYear, 2) Then

                            sprShareDetails_Sheet1.Cells(51, ColIndex + 10).BackColor = Color.Red
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(51, ColIndex + 10).NoteIndicatorColor = Color.Yellow
                            sprShareDetails_Sheet1.Cells(51, ColIndex + 10).NoteStyle = FarPoint.Win.Spread.NoteStyle.StickyNote
                            v_DetailTableValue = Round(v_DetailTableValue_PriorYear, 2)
                            sprShareDetails_Sheet1.Cells(51, ColIndex + 10).Note = "Previous Year 'ShareCapital Closing' not matching with the Current Year 'ShareCapital Opening' Value, Please Double Click on Red Cell to Replace content with Correct Value :" & v_DetailTableValue

                        Else
                            sprShareDetails_Sheet1.Cells(51, ColIndex + 10).BackColor = Color.White
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(51, ColIndex + 10).Note = ""
                        End If

                    Next
                Next
            End If

            'Checking for the Current Year 'NumberOfSharesOutstanding Opening' with the Last year 'NumberOfSharesOutstanding Closing' value
            StrSql = "Select  * " & _
                     "From DetailsOfClassesOfShareCapitalFY12 " & _
                     "Where FY = @FY " & _
                     "And CompanyID =" & intCompanyID.ToString & " " & _
                     "And ReportType =" & intNatureOfReport.ToString & " " & _
                     "And ElementName = 'NumberOfSharesOutstanding-Closing *' " & _
                     " And YearDetail = @YearDetail"

            Dim DA1 As New SqlDataAdapter(StrSql, cnDraleTix)
            DA1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
            DA1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
            ' Clear empties the table filled by the first query. Without it, Fill would append to
            ' the share capital rows and they would be compared again against row 27.
            DS.Clear()
            DA1.Fill(DS, "DetailsOfClassesOfShareCapitalFY12")
            DT = DS.Tables("DetailsOfClassesOfShareCapitalFY12")

            If DT.Rows.Count > 0 Then
                For RowIndex = 0 To DT.Rows.Count - 1

                    For ColIndex = 1 To 10
                        v_shares_outstanding = Val(IIf(IsDBNull(DT.Rows(RowIndex).Item("EquityShares" & ColIndex.ToString & "Member")) = True, 0, DT.Rows(RowIndex).Item("EquityShares" & ColIndex.ToString & "Member")))
                        v_DetailTableValue_PriorYear = Val(IIf(IsDBNull(DT.Rows(RowIndex).Item("PreferenceShares" & ColIndex.ToString & "Member")) = True, 0, DT.Rows(RowIndex).Item("PreferenceShares" & ColIndex.ToString & "Member")))
                        Dim serverElement As String = DT.Rows(RowIndex).Item("ElementName")

                        ' Row 27 holds the opening number of shares outstanding and uses the same
                        ' column layout as row 51.
                        If sprShareDetails_Sheet1.Cells(27, ColIndex).Value <> Round(v_shares_outstanding, 2) Then
                            sprShareDetails_Sheet1.Cells(27, ColIndex).BackColor = Color.Red
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(27, ColIndex).NoteIndicatorColor = Color.Yellow
                            sprShareDetails_Sheet1.Cells(27, ColIndex).NoteStyle = FarPoint.Win.Spread.NoteStyle.StickyNote
                            v_DetailTableValue = Round(v_shares_outstanding, 2)
                            sprShareDetails_Sheet1.Cells(27, ColIndex).Note = "Previous Year 'NumberOfSharesOutstanding Closing' not matching with the Current Year 'NumberOfSharesOutstanding Opening' Value, Please Double Click to Replace content with Correct Value :" & v_DetailTableValue
                        Else
                            sprShareDetails_Sheet1.Cells(27, ColIndex).BackColor = Color.White
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(27, ColIndex).Note = ""
                        End If
                        If sprShareDetails_Sheet1.Cells(27, ColIndex + 10).Value <> Round(v_DetailTableValue_PriorYear, 2) Then
                            sprShareDetails_Sheet1.Cells(27, ColIndex + 10).BackColor = Color.Red
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(27, ColIndex + 10).NoteIndicatorColor = Color.Yellow
                            sprShareDetails_Sheet1.Cells(27, ColIndex + 10).NoteStyle = FarPoint.Win.Spread.NoteStyle.StickyNote
                            v_DetailTableValue = Round(v_DetailTableValue_PriorYear, 2)
                            sprShareDetails_Sheet1.Cells(27, ColIndex + 10).Note = "Previous Year 'NumberOfSharesOutstanding Closing' not matching with the Current Year 'NumberOfSharesOutstanding Opening' Value, Please Double Click to Replace content with Correct Value :" & v_DetailTableValue
                        Else
                            sprShareDetails_Sheet1.Cells(27, ColIndex + 10).BackColor = Color.White
                            ''Tag having Prior Year Value
                            sprShareDetails_Sheet1.Cells(27, ColIndex + 10).Note = ""
                        End If

                    Next
                Next
            End If
        End If


        ' Runs whether or not the year comparison ran, and before the red cells are collected.
        ValidateBSDetailTable(sprShareDetails_Sheet1, DiscloserFY)

        Dim LastExceptionRow As Integer
        Dim i As Integer

        ' New exception rows are appended after the last non-empty row already on the validation
        ' sheet.
        LastExceptionRow = frmValidation.sprvalidation_Sheet1.NonEmptyRowCount

        ' For each class i the order of appended rows is: (27,i), (27,i+10), (51,i), (51,i+10).
        For i = 1 To 10

            'Picking Up the Inte Sheet & Enter mapped tags in Column No 1 of Exception sheet
            If sprShareDetails_Sheet1.Cells(27, i).BackColor = Color.Red Then
                ' The sheet grows by one row only when the write position has reached RowCount.
                If LastExceptionRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                'Picking Up the Desciption, Note and the Customer Defined Element name  & Enter mapped tags in Column No 0, 1 & 2 of Exception sheet
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 0).Text = sprShareDetails_Sheet1.Cells(27, 0).Text
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 1).Text = sprShareDetails_Sheet1.Cells(27, i).Note
                ' Column 2 gets the grid's column header label for the class that failed.
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 2).Text = sprShareDetails_Sheet1.Columns.Get(i).Label
                ' The grid row index (27 or 51) is stored for the read-back at the start of the
                ' validate handlers.
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 4).Text = 27

                'Set Row Height of Exception sheet
                frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).GetPreferredHeight
                LastExceptionRow = LastExceptionRow + 1

            End If

            If sprShareDetails_Sheet1.Cells(27, i + 10).BackColor = Color.Red Then
                If LastExceptionRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                'Picking Up the Desciption, Note and the Customer Defined Element name  & Enter mapped tags in Column No 0, 1 & 2 of Exception sheet
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 0).Text = sprShareDetails_Sheet1.Cells(27, 0).Text
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 1).Text = sprShareDetails_Sheet1.Cells(27, i + 10).Note
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 2).Text = sprShareDetails_Sheet1.Columns.Get(i + 10).Label
                ' 27.ToString and the bare 27 used elsewhere both store the text "27".
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 4).Text = 27.ToString

                'Set Row Height of Exception sheet
                frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).GetPreferredHeight
                LastExceptionRow = LastExceptionRow + 1

            End If

            If sprShareDetails_Sheet1.Cells(51, i).BackColor = Color.Red Then
                If LastExceptionRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                'Picking Up the Desciption, Note and the Customer Defined Element name  & Enter mapped tags in Column No 0, 1 & 2 of Exception sheet
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 0).Text = sprShareDetails_Sheet1.Cells(51, 0).Text
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 1).Text = sprShareDetails_Sheet1.Cells(51, i).Note
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 2).Text = sprShareDetails_Sheet1.Columns.Get(i).Label
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 4).Text = 51.ToString

                'Set Row Height of Exception sheet
                frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).GetPreferredHeight
                LastExceptionRow = LastExceptionRow + 1

            End If

            If sprShareDetails_Sheet1.Cells(51, i + 10).BackColor = Color.Red Then
                If LastExceptionRow = frmValidation.sprvalidation_Sheet1.RowCount Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                'Picking Up the Desciption, Note and the Customer Defined Element name  & Enter mapped tags in Column No 0, 1 & 2 of Exception sheet
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 0).Text = sprShareDetails_Sheet1.Cells(51, 0).Text
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 1).Text = sprShareDetails_Sheet1.Cells(51, i + 10).Note
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 2).Text = sprShareDetails_Sheet1.Columns.Get(i + 10).Label
                frmValidation.sprvalidation_Sheet1.Cells(LastExceptionRow, 4).Text = 51

                'Set Row Height of Exception sheet
                frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(LastExceptionRow).GetPreferredHeight
                LastExceptionRow = LastExceptionRow + 1

            End If
        Next

        ' The validation form is shown only after all exception rows are written.
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub


    Private Sub btnDeleteClassShareCapital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteClassShareCapital.Click
        ' The grid, disclosure year, target table name and 0 are handed to the shared delete
        ' routine.
        DeleteTableDetails(sprShareDetails_Sheet1, DiscloserFY, "DetailsOfClassesOfShareCapitalFY12", 0)
    End Sub

    Private Sub btnDeleteShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteShareHolding.Click
        DeleteTableDetails(sprShareholding_Sheet1, DiscloserFY, "DetailsOfShareHoldingFivePercentFY12", 0)

    End Sub

    ''' <summary>
    ''' Blanks the text of every column from row k through the last non-empty row. For example, k =
    ''' 1 with NonEmptyRowCount = 5 clears rows 1–4 and keeps row 0. If k is at or beyond
    ''' NonEmptyRowCount, nothing is cleared.
    ''' </summary>
    Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim i As Integer, j As Integer
        ' The upper bound is evaluated once when the loop starts, so clearing cells does not
        ' shorten the loop.
        For i = k To Spread.NonEmptyRowCount - 1
            For j = 0 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = ""
            Next
        Next
    End Sub


    ''' <summary>
    ''' Same restore, close and reshow sequence as btnValidate_Click, but only runs ValidateSheet on
    ''' the share capital grid, with no database comparison.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click

        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        frmValidation.Close()
        ' Runs between Close and Show, so any rows it adds are visible when the form reappears.
        ValidateSheet(sprShareCapital_Sheet1)

        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    ''' <summary>
    ''' Validates the shareholding grid with ValidateBSDetailTable after reading [Company Document
    ''' Info] into DT.
    ''' </summary>
    Private Sub btnValidateDataShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataShareHolding.Click

        ' An empty grid stops here with a prompt, before any connection or form work.
        If sprShareholding_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please, Enter Data and then Validate")
            Exit Sub
        End If

        Dim DS As New DataSet
        Dim DT As New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From [Company Document Info] "

        Dim DA As New SqlDataAdapter(StrSql, cnDraleTix)
        DA.Fill(DS, "DocumentInfo")
        DT = DS.Tables("DocumentInfo")

        If blnValidateData = True Then
            ' This handler restores the linked row to white, where the other two validate handlers
            ' use lavender.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.White
        End If

        frmValidation.Close()

        ValidateBSDetailTable(sprShareholding_Sheet1, DiscloserFY)

        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    ''' <summary>
    ''' Row 0 holds each column's type of shares. Entering any other row warns when that column's
    ''' type is blank.
    ''' </summary>
    Private Sub sprShareDetails_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprShareDetails.EnterCell
        If e.Row = 0 Then Exit Sub
        ' The check uses the active column rather than e.Column and only shows a message; the cell
        ' is still entered.
        If sprShareDetails_Sheet1.Cells(0, sprShareDetails_Sheet1.ActiveColumnIndex).Text = "" Then
            MsgBox("Please select Type of Shares First")
            Exit Sub
        End If

    End Sub

    Private Sub ClearColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearColumnToolStripMenuItem.Click
        ' Column 0 holds the row captions and is never cleared from this menu.
        If sprShareDetails_Sheet1.ActiveColumnIndex < 1 Then Exit Sub
        ClearSpreadColumn(sprShareDetails_Sheet1, sprShareDetails_Sheet1.ActiveColumnIndex)
        ' The flag marks the grid as changed after the column is blanked.
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Clears column k from row 0 through the last non-empty row, which blanks the type-of-shares
    ''' cell as well. The EnterCell check then warns on that column until a type is chosen again.
    ''' </summary>
    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim i As Integer
        For i = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells(i, k).Text = ""
        Next
    End Sub

    Private Sub sprShareCapital_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprShareCapital.CellClick

    End Sub
    Private Sub sprShareCapital_KeyPress(sender As Object, e As KeyPressEventArgs) Handles sprShareCapital.KeyPress
    End Sub

End Class
