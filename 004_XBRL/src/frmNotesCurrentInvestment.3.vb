Partial Public Class frmNotesCurrentInvestment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the stored detail rows for the current key with the sheet rows starting at introw.
    ''' FY is written to each row, and FYDetail becomes YearDetail.
    ''' </summary>
    Private Sub SaveHoriZontalSpreadDetailsCurrentInvestment(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal FYDetail As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo ErrHandler
        Dim intRowIndex As Integer
        Dim intCol As Integer
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim Dr As DataRow
        Dim tr As SqlClient.SqlTransaction = Nothing

        ' This is set True only after Update succeeds; any error jumps to the handler and leaves
        ' it False.
        blnSaved = False

        ' A new connection is opened only when the current one is Closed or Broken; any other
        ' state is used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        tr = cnDraleTix.BeginTransaction()
        ' All rows for this company, year detail, FY and report type are deleted first, so a save
        ' replaces the stored set rather than merging with it. The delete and the later Update run
        ' in one transaction, so an error between them leaves the stored set as it was.
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix, tr)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        ' This runs after the delete with the same filter, so it returns no rows; it is used only
        ' for the table schema that NewRow and the command builder need.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = tr
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)

        For intRowIndex = introw To Spread.NonEmptyRowCount - 1
            ' Rows whose column 1 is shaded gray (224,224,224) are skipped and not saved; every
            ' other row from introw up to the last non-empty row becomes one database row.
            If Spread.Cells.Item(intRowIndex, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                Dr = dt.NewRow
                Dr("CompanyID") = intCompanyID
                Dr("FY") = FY
                Dr("ReportType") = intNatureOfReport
                Dr("YearDetail") = FYDetail
                For intCol = 0 To Spread.ColumnCount - 2
                    ' Each cell's Tag holds the target column name, so every saved column needs a
                    ' Tag that matches a column in the table. The last sheet column is never
                    ' saved.
                    Dr.Item(Spread.Cells.Item(intRowIndex, intCol).Tag) = Spread.Cells.Item(intRowIndex, intCol).Text
                Next
                dt.Rows.Add(Dr)
            End If
        Next

        Dim builder As New SqlClient.SqlCommandBuilder
        ' The builder creates the insert command from the select, and da.Update uses it to write
        ' the rows added above.
        builder = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = builder.GetInsertCommand()
        da.InsertCommand.Transaction = tr
        da.Update(dt)
        tr.Commit()

        blnSaved = True

Exit_Err_Handler:
        Exit Sub
ErrHandler:
        If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
        LogError(Err.Description, "SaveHoriZontalSpreadDetails")
        Resume Exit_Err_Handler

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprCurrentInvestment_Sheet1.ActiveColumnIndex <> -1 Then
            intFootNoteRow = sprCurrentInvestment_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprCurrentInvestment_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' Column 0's Tag holds the element name for the row.
            lblElementName.Text = sprCurrentInvestment_Sheet1.Cells(sprCurrentInvestment_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 is the current FY and column 2 the previous year; any other column leaves
            ' the label unchanged.
            If sprCurrentInvestment_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprCurrentInvestment_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The cell's existing note is loaded so that it can be edited.
            txtFootNote.Text = sprCurrentInvestment_Sheet1.Cells(sprCurrentInvestment_Sheet1.ActiveRowIndex, sprCurrentInvestment_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        ' Only LightCyan cells hold disclosure RTF text in their Value; any other cell does
        ' nothing.
        If sprCurrentInvestment_Sheet1.Cells(sprCurrentInvestment_Sheet1.ActiveRowIndex, sprCurrentInvestment_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & If(sprCurrentInvestment_Sheet1.ActiveColumnIndex = 1, strFY, strPreviousYear)
            frmDisclosure.rtxtDisclosure.Rtf = CType(sprCurrentInvestment_Sheet1.Cells(sprCurrentInvestment_Sheet1.ActiveRowIndex, sprCurrentInvestment_Sheet1.ActiveColumnIndex).Value, String)
        End If
    End Sub

    Private Sub SprDetailsCurrentInvestmentinPartnership_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDetailsCurrentInvestmentinPartnership.Advance
        If e.AdvanceNext = True Then
            ' When the user moves forward past the last cell, a row is added so that entry can
            ' continue.
            SprDetailsCurrentInvestmentinPartnership_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub SprDetailsCurrentInvestmentinPartnership_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsCurrentInvestmentinPartnership.CellDoubleClick
        LoadExcelData(SprDetailsCurrentInvestmentinPartnership_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprDetailsOfCurrentInvestment_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsOfCurrentInvestment.CellDoubleClick
        LoadExcelData(sprDetailsOfCurrentInvestment_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteCurrentInvestmentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCurrentInvestmentFirm.Click
        DeleteTableDetails1(SprDetailsCurrentInvestmentinPartnership_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentInPartnershipFY12", 0)
    End Sub

    Private Sub btnDeleteDetailsOfCurrentInvestments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsOfCurrentInvestments.Click
        DeleteTableDetails(sprDetailsOfCurrentInvestment_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentFY12", 0)
        ' Runs only when the details were deleted, which leaves their grid empty. There is no
        ' RelatedID filter, so every partnership row for this company, year and report type is removed.
        If sprDetailsOfCurrentInvestment_Sheet1.NonEmptyRowCount = 0 Then DeleteTableDetails2(SprDetailsCurrentInvestmentinPartnership_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentInPartnershipFY12", 0)
    End Sub

    Private Sub DeleteTableDetails1(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Err_Handler
        Dim intRow As Integer, intCol As Integer

        ' If the user answers No, nothing in the database or the sheet is changed.
        If MsgBox("Do you want to delete Table Details", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' RelatedID comes from lblRowID.Text, so only the rows linked to that row ID are deleted.
        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@RelatedID", lblRowID.Text)
        cmd.ExecuteNonQuery()

        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intCol = StartColumn To Spread.NonEmptyColumnCount - 1
                ' Only visible columns are cleared, so hidden columns keep their values. Columns
                ' before StartColumn are also left as they are.
                If Spread.Columns.Get(intCol).Visible Then Spread.Cells(intRow, intCol).Text = ""
            Next
        Next

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

Exit_Err_Handler:
        Exit Sub

Err_Handler:
        LogError(Err.Description, "frmNotesCurrentInvestment_DeleteTableDetails1")
        Resume Exit_Err_Handler

    End Sub

    ''' <summary>
    ''' Deletes every row for the key without a prompt, then clears the visible cells of the sheet.
    ''' </summary>
    Private Sub DeleteTableDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Err_Handler
        Dim intRow As Integer, intCol As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID = @CompanyID And FY = @FY And YearDetail = @YearDetail And ReportType = @ReportType"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intCol = StartColumn To Spread.NonEmptyColumnCount - 1
                If Spread.Columns.Get(intCol).Visible Then Spread.Cells(intRow, intCol).Text = ""
            Next
        Next

Exit_Err_Handler:
        Exit Sub

Err_Handler:
        LogError(Err.Description, "frmNotesCurrentInvestment_DeleteTableDetails2")
        Resume Exit_Err_Handler

    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData Then
            ' Column 4 of the active validation row holds the sheet row index. Column 0 of that
            ' row is recolored before validation runs again.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed before validating and shown again afterwards, so it
        ' displays the new results.
        frmValidation.Close()
        ValidateSheet(sprCurrentInvestment_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataDetailsCurrentInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDetailsCurrentInvestment.Click
        ' An empty detail sheet is rejected before any validation runs.
        If sprDetailsOfCurrentInvestment_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please, Enter data in sheet and then Validate", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If blnValidateData Then
            ' Columns 4 and 5 of the active validation row hold the row and column of the cell to
            ' reset to white.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If

        frmValidation.Close()
        ValidateBSDetailTable(sprDetailsOfCurrentInvestment_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataCurrentInvestmentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataCurrentInvestmentFirm.Click
        ValidateBSDetailTable(SprDetailsCurrentInvestmentinPartnership_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(sprDetailsOfCurrentInvestment) Then
            ' DeleteTableDetailsRowWise reads lblRowID.Text as the RelatedID, so the label must be
            ' set before that call. It removes the grid row only when the user confirms.
            lblRowID.Text = sprDetailsOfCurrentInvestment_Sheet1.ActiveRowIndex
            DeleteTableDetailsRowWise(sprDetailsOfCurrentInvestment_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentInPartnershipFY12", 0)
        ElseIf Me.ActiveControl.Equals(SprDetailsCurrentInvestmentinPartnership) Then
            SprDetailsCurrentInvestmentinPartnership_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the rows for the key that match lblRowID.Text, after asking for confirmation,
    ''' moves those of the rows below up one, and then removes the active row of Spread.
    ''' </summary>
    Private Sub DeleteTableDetailsRowWise(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Err_Handler
        If MsgBox("Do you want to Delete The 'Details' of This Row", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@RelatedID", lblRowID.Text)
        cmd.ExecuteNonQuery()
        ' The rows below move up one, and their partnership rows with them.
        cmd.CommandText = "Update [" & TableNameToDelete & "] Set RelatedID = CAST(RelatedID AS int) - 1 Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And CAST(RelatedID AS int) > CAST(@RelatedID AS int)"
        cmd.ExecuteNonQuery()
        Spread.ActiveRow.Remove()


Exit_Err_Handler:
        Exit Sub

Err_Handler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment_DeleteTableDetails1")
        Resume Exit_Err_Handler
    End Sub

End Class
