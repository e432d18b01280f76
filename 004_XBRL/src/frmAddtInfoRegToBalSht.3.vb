' Event handlers for a form that pairs a main disclosure sheet with the MSMED, acquisition and
' share-holding grids. Grid events resize rows, show a rich-text cell in frmDisclosure, pass
' double-clicked cells to LoadExcelData, and hand grids to the shared delete, validate and print
' routines. The share-holding panel loads and saves one record per grid column against the
' shareholding table, keyed on company, strFY, the year in lblFYShareHolder and report type, over
' the shared connection cnDraleTix, which both routines reopen when it is closed or broken. Row
' Tags name the table's fields, and after a save three totals are copied into the main sheet's
' column for that year.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On a forward advance the MSMED sheet gains one row, giving room to keep entering entries
    ''' beyond the current last row.
    ''' </summary>
    Private Sub sprMSMED_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMSMED.Advance
        If e.AdvanceNext Then
            Me.sprMSMED_Sheet1.RowCount = Me.sprMSMED_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only a cell whose type, as text, is RichTextCellType is shown. Column 1 holds the strFY
        ' value and column 2 the strPreviousYear value; any other column does nothing.
        If (Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(Me.sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, Me.sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex).CellType).ToString = "RichTextCellType" Then
            If Me.sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex = 1 Then
                ' The form is shown before its caption and Rtf are set, so a form that was already
                ' open is reused and overwritten with the active cell's content.
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(Me.sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 1).Value

            ElseIf Me.sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(Me.sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub


    Private Sub sprAdditionalInfoRelBaSheet1_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAdditionalInfoRelBaSheet1.CellDoubleClick
        ' Column 0 is excluded, so double-clicks there never reach LoadExcelData.
        If e.Column <> 0 Then
            LoadExcelData(Me.sprAdditionalInfoRelBaSheet1_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprAcquisition_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAcquisition.CellDoubleClick
        LoadExcelData(Me.sprAcquisition_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprMSMED_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprMSMED.CellDoubleClick
        LoadExcelData(Me.sprMSMED_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteMSMED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMSMED.Click
        DeleteTableDetails(Me.sprMSMED_Sheet1, lblFY2.Text, "NotesDetailsMSMEDFY12", 0)
    End Sub

    Private Sub btnDeleteAcquisition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAcquisition.Click
        DeleteTableDetails(Me.sprAcquisition_Sheet1, lblFY.Text, "NotesAcquisitionDisposalInvestmentsFY12", 0)
    End Sub

    ''' <summary>
    ''' Before the previous validation list is closed, the row it points at is read from its active
    ''' row, column 4. The main sheet cell at that row and column 0 gets the colour (192, 192, 255).
    ''' Validation then reruns and the list is reopened.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidateSheet(Me.sprAdditionalInfoRelBaSheet1_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataPrintAcquisition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataPrintAcquisition.Click
        ValidateBSDetailTable(Me.sprAcquisition_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    ''' <summary>
    ''' Validation needs at least one non-empty text in column 0 among the non-empty rows; otherwise
    ''' the user is told to enter data and nothing else happens.
    ''' </summary>
    Private Sub btnValidateDataPrintMSMED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataPrintMSMED.Click
        Dim lngRows As Integer
        Dim blnData As Boolean
        For lngRows = 0 To Me.sprMSMED_Sheet1.NonEmptyRowCount - 1
            If Me.sprMSMED_Sheet1.Cells(lngRows, 0).Text <> "" Then
                blnData = True
            End If
        Next
        If blnData = False Then
            MsgBox("Please Enter data and then Validate")
            Exit Sub
        End If

        ' Here the previously flagged cell is found from both columns 4 and 5 of the validation
        ' list's active row and reset to white before revalidating.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If

        frmValidation.Close()
        ValidateBSDetailTable(Me.sprMSMED_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' Removes the active row of whichever of the two detail grids has focus; with focus anywhere
    ''' else nothing is removed.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(sprAcquisition) Then
            Me.sprAcquisition_Sheet1.ActiveRow.Remove()
        ElseIf Me.ActiveControl.Equals(sprMSMED) Then
            Me.sprMSMED_Sheet1.ActiveRow.Remove()

        End If

    End Sub

#Region " Share Holding Details "
    ''' <summary>
    ''' Clears the editable cells, then queries the table for the current key and fills one grid
    ''' column per returned record. Errors are logged through LogError and the routine simply exits.
    ''' </summary>
    Private Sub LoadShareHoldingDetails()
        On Error GoTo ErrorHandler
        Dim lngRow As Integer
        Dim lngColumn As Integer
        Dim dsShareHolding As DataSet
        Dim dtShareHolding As DataTable
        Dim drShareHolding As DataRow
        Dim strMemb As String
        Dim strLineMemb As String
        Dim intColumn As Integer
        ' Only unlocked cells are cleared, so locked cells keep their text. With 30 non-empty
        ' rows, rows 0 to 27 are visited and the last two are left alone.
        For lngColumn = 1 To sprShareHolding_Sheet1.ColumnCount - 1
            For lngRow = 0 To sprShareHolding_Sheet1.NonEmptyRowCount - 3
                If Not sprShareHolding_Sheet1.Cells(lngRow, lngColumn).Locked Then
                    sprShareHolding_Sheet1.Cells(lngRow, lngColumn).Text = ""
                End If
            Next
        Next
        dsShareHolding = New DataSet
        dtShareHolding = New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' CompanyID and ReportType are written into the text while FY and YearDetail go in as
        ' parameters. A Nothing year becomes an empty string through If(x, "").
        StrSql = "Select * From [AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString

        Dim daShareHolding As New SqlDataAdapter(StrSql, cnDraleTix)
        daShareHolding.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daShareHolding.SelectCommand.Parameters.AddWithValue("@YearDetail", If(lblFYShareHolder.Text, ""))
        daShareHolding.Fill(dsShareHolding, "DetailsOfShareholdingPatternOfPromotersAndPublic")
        dtShareHolding = dsShareHolding.Tables("DetailsOfShareholdingPatternOfPromotersAndPublic")

        strMemb = ""
        strLineMemb = ""
        intColumn = -1
        ' The loop variable here indexes data records, not grid columns.
        For lngColumn = 0 To dtShareHolding.Rows.Count - 1
            intColumn = -1
            drShareHolding = dtShareHolding.Rows(lngColumn)
            strMemb = drShareHolding("ParentMember")
            strLineMemb = drShareHolding("MemberName")
            ' ParentMember and MemberName pick the target column. For example,
            ' PublicShareholdingMember with ForeignMember gives column 6. Records for
            ' ShareholdingPatternOfPromotersAndPublicMember, or with any other member name, leave
            ' intColumn at -1 and are skipped.
            Select Case strMemb
                Case "PromotersMember"
                    If strLineMemb = "IndianMember" Then
                        intColumn = 2
                    ElseIf strLineMemb = "ForeignMember" Then
                        intColumn = 3
                    End If
                Case "PublicShareholdingMember"
                    If strLineMemb = "IndianMember" Then
                        intColumn = 5
                    ElseIf strLineMemb = "ForeignMember" Then
                        intColumn = 6
                    End If
                Case "ShareholdingPatternOfPromotersAndPublicMember"

            End Select
            If intColumn > 0 Then
                For lngRow = 0 To Me.sprShareHolding_Sheet1.NonEmptyRowCount - 3
                    ' Each grid row's Tag is the field name read from the record, so a row's Tag
                    ' must match a column of the table.
                    sprShareHolding_Sheet1.Cells(lngRow, intColumn).Text = drShareHolding(sprShareHolding_Sheet1.Rows(lngRow).Tag.ToString.Trim)
                Next
            End If
        Next
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError(Err.Description, "LoadShareHoldingDetails")
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Replaces every stored record for the current key with one record per grid column. The delete
    ''' and the inserts share one transaction so a failure leaves the old records in place.
    ''' </summary>
    Private Sub btnSaveShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveShareHolding.Click
        On Error GoTo ErrorHandler
        Dim lngColumn As Integer
        Dim ds As New DataSet ' Dataset
        Dim cb As SqlCommandBuilder
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim daGalreRen As SqlDataAdapter
        Dim trn As SqlTransaction = Nothing
        Dim strMemb, strLineMemb As String
        strMemb = ""
        strLineMemb = ""
        blnSaved = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' BeginTransaction on the shared connection means every command below must carry trn,
        ' since SqlClient rejects commands without it on a connection with a pending local
        ' transaction.
        trn = cnDraleTix.BeginTransaction()

        StrSql = "Delete From [AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelete As New SqlCommand(StrSql, cnDraleTix, trn)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(lblFYShareHolder.Text, ""))
        cmdDelete.ExecuteNonQuery()

        ' After the delete this select returns no rows. It is run only so the adapter knows the
        ' table schema for NewRow and for SqlCommandBuilder.
        StrSql = "Select * From [AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString

        daGalreRen = New SqlDataAdapter(StrSql, cnDraleTix)
        daGalreRen.SelectCommand.Transaction = trn
        daGalreRen.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daGalreRen.SelectCommand.Parameters.AddWithValue("@YearDetail", If(lblFYShareHolder.Text, ""))
        daGalreRen.Fill(ds, "DetailsOfShareholdingPatternOfPromotersAndPublic")
        dt = ds.Tables("DetailsOfShareholdingPatternOfPromotersAndPublic")

        Dim lngRows As Integer
        Dim strParent As String = ""
        Dim strMember As String = ""


        ' Columns 1, 4 and 7 are group totals stored with MemberName equal to ParentMember. The
        ' other columns take MemberName from the column Tag. A column above 9 matches no case and
        ' reuses the previous column's parent and member.
        For lngColumn = 1 To sprShareHolding_Sheet1.ColumnCount - 1
            Select Case lngColumn
                Case 1, 2, 3
                    strParent = "PromotersMember"
                    If lngColumn = 1 Then
                        strMember = strParent
                    Else
                        strMember = sprShareHolding_Sheet1.Columns(lngColumn).Tag.ToString.Trim
                    End If
                Case 4, 5, 6
                    strParent = "PublicShareholdingMember"
                    If lngColumn = 4 Then
                        strMember = strParent
                    Else
                        strMember = sprShareHolding_Sheet1.Columns(lngColumn).Tag.ToString.Trim
                    End If
                Case 7, 8, 9
                    strParent = "ShareholdingPatternOfPromotersAndPublicMember"
                    If lngColumn = 7 Then
                        strMember = strParent
                    Else
                        strMember = sprShareHolding_Sheet1.Columns(lngColumn).Tag.ToString.Trim
                    End If
            End Select
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = lblFYShareHolder.Text
            dr("ReportType") = intNatureOfReport
            dr("ParentMember") = strParent
            dr("MemberName") = strMember

            ' Every non-empty row is written, with the row Tag naming the field. This is the same
            ' Tag-to-field mapping that LoadShareHoldingDetails reads back.
            For lngRows = 0 To Me.sprShareHolding_Sheet1.NonEmptyRowCount - 1
                dr(sprShareHolding_Sheet1.Rows(lngRows).Tag.ToString.Trim) = sprShareHolding_Sheet1.Cells(lngRows, lngColumn).Text
            Next
            dt.Rows.Add(dr)
        Next
        ' The builder derives the insert from the select, and the insert is then bound to trn.
        ' Update inserts all newly added rows at once.
        cb = New SqlCommandBuilder(daGalreRen)
        daGalreRen.InsertCommand = cb.GetInsertCommand()
        daGalreRen.InsertCommand.Transaction = trn
        daGalreRen.Update(dt)
        trn.Commit()
        ' trn is cleared after the commit so that an error in the copying below is only logged and
        ' causes no rollback on a finished transaction.
        trn = Nothing
        blnSaved = True
        ' Row 28 of columns 1, 4 and 7 is copied into rows 47 to 49 of the main sheet, in column 1
        ' for strFY or column 2 for strPreviousYear. Val turns non-numeric text into 0. If the
        ' label matches neither year, nothing is copied.
        If lblFYShareHolder.Text = strFY Then
            Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(47, 1).Value = Val(sprShareHolding_Sheet1.Cells(28, 1).Value)
            Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(48, 1).Value = Val(sprShareHolding_Sheet1.Cells(28, 4).Value)
            Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(49, 1).Value = Val(sprShareHolding_Sheet1.Cells(28, 7).Value)
        ElseIf lblFYShareHolder.Text = strPreviousYear Then
            Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(47, 2).Value = Val(sprShareHolding_Sheet1.Cells(28, 1).Value)
            Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(48, 2).Value = Val(sprShareHolding_Sheet1.Cells(28, 4).Value)
            Me.sprAdditionalInfoRelBaSheet1_Sheet1.Cells(49, 2).Value = Val(sprShareHolding_Sheet1.Cells(28, 7).Value)


        End If
ExitHandler:
        Exit Sub
ErrorHandler:
        LogError(Err.Description, "btnSaveShareHolding_Click")
        ' Rollback runs only while the transaction is still pending and attached to a connection.
        If Not trn Is Nothing AndAlso Not trn.Connection Is Nothing Then
            trn.Rollback()
            trn = Nothing
        End If
        Resume ExitHandler

    End Sub
    Private Sub btnDeleteShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteShareHolding.Click
        ' Unlike the MSMED and acquisition deletes, this passes the full table name and 1 as the
        ' last argument.
        DeleteTableDetails(sprShareHolding_Sheet1, lblFYShareHolder.Text, "AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic", 1)
    End Sub
    Private Sub btnPreviewShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewShareHolding.Click
        PrintSpreadSheet(sprShareHolding, "Details of shareholding pattern of promoters and public For F.Y." & Me.lblFYShareHolder.Text, "GalreRen XBRL")
    End Sub
    Private Sub btnCloseShareHolding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseShareHolding.Click
        Me.grpShareHolding.Visible = False
    End Sub
#End Region


    Private Sub sprAdditionalInfoRelBaSheet1_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAdditionalInfoRelBaSheet1.CellClick

    End Sub

    ''' <summary>
    ''' Delete or Escape clears the active cell, but only when that cell is selected and not locked,
    ''' so protected cells keep their text.
    ''' </summary>
    Private Sub sprShareHolding_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprShareHolding.KeyDown
        Dim lngRow As Integer
        Dim lngColumn As Integer
        lngRow = Me.sprShareHolding_Sheet1.ActiveRowIndex
        lngColumn = Me.sprShareHolding_Sheet1.ActiveColumnIndex
        If e.KeyCode = Windows.Forms.Keys.Delete Or e.KeyCode = Windows.Forms.Keys.Escape Then
            If sprShareHolding_Sheet1.IsSelected(lngRow, lngColumn) = True And sprShareHolding_Sheet1.Cells(lngRow, lngColumn).Locked = False Then
                sprShareHolding_Sheet1.Cells(lngRow, lngColumn).ResetText()
            End If
        End If
    End Sub

End Class
