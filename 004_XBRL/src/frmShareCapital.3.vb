' Event handlers for a share-capital form with three grids: the share capital sheet, a
' share-details sheet of equity and preference class columns, and a shareholding sheet. Delete
' removes the saved rows for the current company, FY and report type from three tables and clears
' all three grids. Share details are saved by replacing rows inside a transaction, and
' shareholding is saved through a shared DRALETIX helper. Combo boxes set how many class columns
' are visible, and double-clicks pass cell positions to XBRLCostAudit.LoadExcelData. The shared
' connection, company ID, FY, report type and StrSql all live in DRALETIX; the form-level
' blnDataChange flag records edits.
Imports FarPoint.Win.Spread
Imports System.Text.RegularExpressions

Partial Public Class frmShareCapital
    Inherits System.Windows.Forms.Form

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' No transaction wraps the three deletes, so if a later delete fails, the earlier ones
        ' stay done. The handler only logs the error and exits, and the user sees no message.
        On Error GoTo ErrHand

        If MsgBox("Do you want to delete All Data saved in the " & lblShareCapital.Text & "?", vbYesNo + vbQuestion) <> vbYes Then Exit Sub

        ' The shared connection is rebuilt and opened only when it is Closed or Broken. Any other
        ' state leaves the existing object in use.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' StrSql is a shared field and is overwritten before each of the three commands.
        DRALETIX.StrSql = "Delete From [Share Capital] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        Dim cmdShareCaptial As SqlClient.SqlCommand = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdShareCaptial.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' A Nothing FY is sent as an empty string, so the delete matches rows stored with an empty
        ' FY.
        cmdShareCaptial.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdShareCaptial.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)

        cmdShareCaptial.ExecuteNonQuery()

        ' Unlike the save handler, this delete has no YearDetail filter, so rows for every year
        ' detail of this company, FY and report type are removed.
        DRALETIX.StrSql = "Delete From [DetailsOfClassesOfShareCapitalFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        cmdShareCaptial = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdShareCaptial.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmdShareCaptial.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdShareCaptial.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)

        cmdShareCaptial.ExecuteNonQuery()

        DRALETIX.StrSql = "Delete From [DetailsOfShareHoldingFivePercentFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        cmdShareCaptial = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdShareCaptial.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmdShareCaptial.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdShareCaptial.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)

        cmdShareCaptial.ExecuteNonQuery()


        ' The grids are cleared only after all three deletes succeed; an error jumps past this
        ' point.
        DRALETIX.ClearSpread(sprShareCapital_Sheet1, 0)
        DRALETIX.ClearSpread(sprShareDetails_Sheet1, 0)
        DRALETIX.ClearSpread(sprShareholding_Sheet1, 0)

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

        lblFillFrom.Visible = False

Exithere:
        Exit Sub

ErrHand:
        LogError(Err.Description, "frmShareCapital - btnDelete_Click")
        Resume Exithere

    End Sub

    Private Sub sprShareCapital_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprShareCapital.EditChange

        ' Any in-cell edit marks the form as changed, whatever the column.
        blnDataChange = True

        ' The note box is emptied on every edit and refilled only for PeachPuff cells in column 1
        ' or 2. btnRefresh later writes the box back under the same PeachPuff test.
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprShareCapital_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then

                    txtNotetext.Text = ""

                    txtNotetext.Text = sprShareCapital_Sheet1.Cells(e.Row, 1).Text

                End If
            Case 2
                If sprShareCapital_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then

                    txtNotetext.Text = ""

                    txtNotetext.Text = sprShareCapital_Sheet1.Cells(e.Row, 2).Text

                End If
        End Select
    End Sub

    '*************Keydown event for sprShareCapital*************
    Private Sub sprShareCapital_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprShareCapital.KeyDown
        Dim lngRow As Integer
        Dim lngcol As Integer
        ' Delete or Escape clears the text of the active cell, but only when that cell is selected
        ' and not locked. Locked cells keep their content.
        lngRow = sprShareCapital_Sheet1.ActiveRowIndex
        lngcol = sprShareCapital_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            With sprShareCapital_Sheet1
                If .IsSelected(lngRow, lngcol) And Not .Cells(lngRow, lngcol).Locked Then
                    .Cells(lngRow, lngcol).ResetText()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule as the share capital sheet. The shareholding grid has no matching handler
    ''' in this code.
    ''' </summary>
    Private Sub sprShareDetails_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprShareDetails.KeyDown
        Dim lngRow As Integer
        Dim lngcol As Integer
        lngRow = sprShareDetails_Sheet1.ActiveRowIndex
        lngcol = sprShareDetails_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            With sprShareDetails_Sheet1
                If .IsSelected(lngRow, lngcol) And Not .Cells(lngRow, lngcol).Locked Then
                    .Cells(lngRow, lngcol).ResetText()
                End If
            End With
        End If
    End Sub


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' Choosing Cancel leaves the cell untouched. OK continues to the colour check.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub

        ' Only a PeachPuff active cell receives the note text. For any other cell nothing is
        ' written, and blnDataChange is left as it was.
        If sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then

            sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text

            blnDataChange = True

        End If
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only hides the group box; the grid contents stay in place.
        grpShareDetails.Visible = False
    End Sub

    Private Sub btnSaveShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveShareHolding.Click

        On Error GoTo ErrHand

        ' The outcome is read from the shared DRALETIX.blnSaved flag, not from a return value.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprShareholding_Sheet1, DiscloserFY, "DetailsOfShareHoldingFivePercentFY12", 0)

        ' blnSaved is left over from the helper call just made, so a stale value would show a
        ' stale message.
        If DRALETIX.blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If


Exithere:
        Exit Sub

ErrHand:
        LogError(Err.Description, "frmShareCapital _ btnSaveShareDetails_Click")
        Resume Exithere

    End Sub

    Private Sub btnSaveClassShareCapital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClassShareCapital.Click

        On Error GoTo ErrHand

        Dim dasharecapital As SqlClient.SqlDataAdapter
        Dim dsshareCapital As New DataSet
        Dim dtshareCapital As New DataTable
        Dim drShareCapital As DataRow
        ' tran starts as Nothing so the error handler can tell whether a transaction was ever
        ' begun.
        Dim tran As SqlClient.SqlTransaction = Nothing

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' All rows for this company, year, report type and year detail are removed first, so the
        ' save always replaces them and never merges. If a later step fails, the handler rolls the
        ' delete back, logs and exits.
        DRALETIX.StrSql = "Delete From [DetailsOfClassesOfShareCapitalFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        ' The transaction starts before the delete runs. Every command on this connection (delete,
        ' select and the generated insert) is then given the transaction, because SqlClient
        ' rejects commands on a connection with a pending local transaction unless they are
        ' enlisted in it.
        tran = DRALETIX.cnDraleTix.BeginTransaction()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' YearDetail comes from lblFY.Text, so only the year shown in that label is replaced.
        cmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmd.ExecuteNonQuery()

        Dim j As Integer

        ' This select runs inside the transaction after the delete, so it returns no rows. It
        ' gives the schema that NewRow and the command builder need.
        DRALETIX.StrSql = "Select * From [DetailsOfClassesOfShareCapitalFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        dasharecapital = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        dasharecapital.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        dasharecapital.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        dasharecapital.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        dasharecapital.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        dasharecapital.SelectCommand.Transaction = tran
        dasharecapital.Fill(dsshareCapital, "DetailsOfClassesOfShareCapitalFY12")
        dtshareCapital = dsshareCapital.Tables("DetailsOfClassesOfShareCapitalFY12")

        ' Each grid row is turned into one DataRow. Rows whose column 1 is painted RGB(224, 224,
        ' 224) are built but never added, so they are not saved.
        For i As Integer = 0 To sprShareDetails_Sheet1.RowCount - 1

            drShareCapital = dtshareCapital.NewRow()
            drShareCapital.Item("CompanyID") = DRALETIX.intCompanyID
            drShareCapital.Item("FY") = DRALETIX.strFY
            drShareCapital.Item("YearDetail") = lblFY.Text
            drShareCapital.Item("ReportType") = DRALETIX.intNatureOfReport

            ' The equity and preference class counts from the two combo boxes are copied onto
            ' every saved row.
            drShareCapital.Item("NoOfEquityShare") = Trim(cboEquity1.Text)
            drShareCapital.Item("NoOfPreferenceShare") = Trim(cboPreference1.Text)

            If sprShareDetails_Sheet1.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                drShareCapital.Item("ElementName") = sprShareDetails_Sheet1.Cells(i, 0).Text.Trim
            End If
            ' Rows 90 and 103 store an empty string for blank cells and the cell's Value
            ' otherwise. Every other row stores the cell Text as it is, blank or not.
            If i = 90 Or i = 103 Then
                ' Columns 1 to 10 map to EquityShares1Member to EquityShares10Member; for example,
                ' j = 3 writes EquityShares3Member.
                For j = 1 To 10
                    If sprShareDetails_Sheet1.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                        If sprShareDetails_Sheet1.Cells(i, j).Text.Trim = "" Then
                            drShareCapital.Item("EquityShares" & j.ToString & "Member") = sprShareDetails_Sheet1.Cells(i, j).Text.Trim
                        Else
                            drShareCapital.Item("EquityShares" & j.ToString & "Member") = sprShareDetails_Sheet1.Cells(i, j).Value
                        End If
                    End If

                Next

                ' Columns 11 to 20 map to PreferenceShares(j - 10)Member; for example, j = 14
                ' writes PreferenceShares4Member.
                For j = 11 To 20
                    If sprShareDetails_Sheet1.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                        If sprShareDetails_Sheet1.Cells(i, j).Text.Trim = "" Then
                            drShareCapital.Item("PreferenceShares" & (j - 10).ToString & "Member") = sprShareDetails_Sheet1.Cells(i, j).Text.Trim
                        Else
                            drShareCapital.Item("PreferenceShares" & (j - 10).ToString & "Member") = sprShareDetails_Sheet1.Cells(i, j).Value
                        End If
                    End If

                Next

            Else
                For j = 1 To 10
                    If sprShareDetails_Sheet1.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                        drShareCapital.Item("EquityShares" & j.ToString & "Member") = sprShareDetails_Sheet1.Cells(i, j).Text

                    End If

                Next

                For j = 11 To 20
                    If sprShareDetails_Sheet1.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then

                        drShareCapital.Item("PreferenceShares" & (j - 10).ToString & "Member") = sprShareDetails_Sheet1.Cells(i, j).Text

                    End If
                Next
            End If


            If sprShareDetails_Sheet1.Cells(i, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                dtshareCapital.Rows.Add(drShareCapital)
            End If
        Next

        'add any records to the data adapter

        Dim daCmd As New SqlClient.SqlCommandBuilder(dasharecapital)
        ' The command builder derives the INSERT from the select above. Because the table started
        ' empty, Update issues only inserts, one per added row. The generated command must also be
        ' enlisted in the transaction.
        dasharecapital.InsertCommand = daCmd.GetInsertCommand()
        dasharecapital.InsertCommand.Transaction = tran

        dasharecapital.Update(dtshareCapital)
        ' Commit happens only after every insert succeeds. Any earlier failure reaches ErrHand
        ' with the delete still uncommitted.
        tran.Commit()
        MsgBox("Saved Successfully")


Exithere:
        Exit Sub

ErrHand:
        ' SqlTransaction.Connection becomes Nothing once the transaction is committed or rolled
        ' back. The check therefore calls Rollback only while the transaction is still pending,
        ' which restores the deleted rows.
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        LogError(Err.Description, "frmShareCapital _ btnSaveClassShareCapital_Click")
        MsgBox("Data Not Saved")
        Resume Exithere

    End Sub

    Private Sub btnShareHoldingClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShareHoldingClose.Click
        ' Only hides the group box; the shareholding grid keeps its rows.
        grpShareholding.Visible = False
    End Sub

    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        ' LightCyan cells hold RTF disclosure text. Only those cells open the disclosure form,
        ' which is filled with the cell Value and a caption built from this form's title and the
        ' FY.
        If sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & DRALETIX.strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub PrintSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSheetToolStripMenuItem.Click


        ' The focused grid decides what is printed. If neither detail grid has focus, nothing is
        ' printed.
        If Me.ActiveControl.Equals(sprShareDetails) Then
            DRALETIX.PrintSpreadSheet(sprShareDetails, Me.Text & "For F.Y. " & DRALETIX.strFY, "GalreRen XBRL")
        ElseIf Me.ActiveControl.Equals(sprShareholding) Then
            DRALETIX.PrintSpreadSheet(sprShareholding, Me.Text & "For F.Y. " & DRALETIX.strFY, "GalreRen XBRL")
        End If

    End Sub

    ''' <summary>
    ''' An empty combo shows all equity columns 1 to 10. Otherwise columns change only when
    ''' SelectedIndex equals the typed number minus 1. For "3", the outer pass at i = 1 hides column
    ''' 1, and the inner loop re-shows columns 1, 2 and 3, leaving i at 3 and n at 3. Later passes
    ''' hide columns 4 to 10 because n &lt;= 2 is then false.
    ''' </summary>
    Private Sub cboEquity1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEquity1.TextChanged
        Dim i As Integer
        Dim n As Integer = 0
        If cboEquity1.Text = "" Then
            For i = 1 To 10
                sprShareDetails_Sheet1.ColumnHeader.Columns(i).Visible = True
            Next
        Else
            If cboEquity1.SelectedIndex = CInt(cboEquity1.Text) - 1 Then
                For i = 1 To 10
                    sprShareDetails_Sheet1.ColumnHeader.Columns(i).Visible = False
                    If n <= CInt(cboEquity1.Text) - 1 Then
                        For n = 0 To CInt(cboEquity1.Text) - 1
                            sprShareDetails_Sheet1.ColumnHeader.Columns(i).Visible = True
                            If n <> CInt(cboEquity1.Text) - 1 Then
                                i = i + 1
                            End If
                        Next
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for preference columns 11 to 20. For "2", columns 11 and 12 stay visible and 13
    ''' to 20 are hidden.
    ''' </summary>
    Private Sub cboPreference1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPreference1.TextChanged
        Dim i As Integer
        Dim n As Integer = 0
        If cboPreference1.Text = "" Then
            For i = 11 To 20
                sprShareDetails_Sheet1.ColumnHeader.Columns(i).Visible = True
            Next
        Else
            If cboPreference1.SelectedIndex = CInt(cboPreference1.Text) - 1 Then
                For i = 11 To 20
                    sprShareDetails_Sheet1.ColumnHeader.Columns(i).Visible = False
                    If n <= CInt(cboPreference1.Text) - 1 Then
                        For n = 0 To CInt(cboPreference1.Text) - 1
                            sprShareDetails_Sheet1.ColumnHeader.Columns(i).Visible = True
                            If n <> CInt(cboPreference1.Text) - 1 Then
                                i = i + 1
                            End If
                        Next
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click

        ' Share-details rows are fixed and cannot be removed. On the shareholding grid, the active
        ' row is removed with no confirmation.
        If Me.ActiveControl.Equals(sprShareDetails) Then
            MsgBox("Rows of this Sheet can not be deleted")
        ElseIf Me.ActiveControl.Equals(sprShareholding) Then
            sprShareholding_Sheet1.ActiveRow.Remove()
        End If

    End Sub

    Private Sub sprShareCapital_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprShareCapital.CellDoubleClick
        ' Column 0 is skipped. Any other double-clicked cell hands the sheet, row and column to
        ' XBRLCostAudit.LoadExcelData.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprShareCapital_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprShareDetails_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprShareDetails.CellDoubleClick

        ' A red cell in row 51 takes its value from its note. Only digits, '-', '^' and a decimal
        ' point followed by a digit are kept, then ".00" is added when no decimal point remains;
        ' for example, "Total 1,500" becomes "1500.00". The cell is then turned white and the
        ' note is cleared.
        If sprShareDetails_Sheet1.Cells(51, e.Column).BackColor = Color.Red And e.Row = 51 Then
            Dim str As String
            str = sprShareDetails_Sheet1.Cells(51, e.Column).Note
            str = Regex.Replace(str, "[^0-9^.-]|\.(?![0-9])", "")
            If Not str.Contains(".") Then str = str & ".00"
            sprShareDetails_Sheet1.Cells(51, e.Column).Text = str
            sprShareDetails_Sheet1.Cells(51, e.Column).BackColor = Color.White
            sprShareDetails_Sheet1.Cells(51, e.Column).Note = ""

        End If


        ' Row 27 gets the same note-to-value conversion as row 51. Both checks run before the
        ' LoadExcelData call below, so a converted cell is also passed on when its column is not
        ' 0.
        If sprShareDetails_Sheet1.Cells(27, e.Column).BackColor = Color.Red And e.Row = 27 Then
            Dim str As String
            str = sprShareDetails_Sheet1.Cells(27, e.Column).Note
            str = Regex.Replace(str, "[^0-9^.-]|\.(?![0-9])", "")
            If Not str.Contains(".") Then str = str & ".00"
            sprShareDetails_Sheet1.Cells(27, e.Column).Text = str
            sprShareDetails_Sheet1.Cells(27, e.Column).BackColor = Color.White
            sprShareDetails_Sheet1.Cells(27, e.Column).Note = ""

        End If

        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprShareDetails_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprShareholding_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprShareholding.Advance
        ' A forward advance appends one row, so the shareholding grid grows as the user moves on
        ' past its last row.
        If e.AdvanceNext Then
            sprShareholding_Sheet1.RowCount = sprShareholding_Sheet1.RowCount + 1
        End If
    End Sub


    Private Sub sprShareholding_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprShareholding.CellDoubleClick
        ' Unlike the other two grids, every column here, including column 0, is passed to
        ' LoadExcelData.
        XBRLCostAudit.LoadExcelData(sprShareholding_Sheet1, e.Row, e.Column)
    End Sub
End Class
