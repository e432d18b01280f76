Imports System.Data.SqlClient

Partial Public Class frmNotesNonCurrentInvestment
    Inherits System.Windows.Forms.Form

    Private intFootNoteRow As Integer
    Private intFootNoteColumn As Integer

    Private Sub sprDetailsOfNonCurrentInvestment_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetailsOfNonCurrentInvestment.ButtonClicked
        ' The partnership grid is reloaded only when its group is hidden. Clicking again while it
        ' is open does not reload it or change lblRowId.
        If Me.GRPDetailsNonCurrentInvestmentinPartnership.Visible = False Then
            ' The parent row index is stored as text in lblRowId. The partnership deletes use it
            ' as RelatedID, so it links the child rows to this parent row.
            Me.lblRowId.Text = Me.sprDetailsOfNonCurrentInvestment_Sheet1.ActiveRowIndex
            Me.GRPDetailsNonCurrentInvestmentinPartnership.Visible = True
            ' The group width follows the main MDI form, leaving a 20-pixel margin, and the grid
            ' is 40 pixels narrower than the group.
            Me.GRPDetailsNonCurrentInvestmentinPartnership.Width = frmMainForm.Width - 20
            Me.SprDetailsNonCurrentInvestmentinPartnership.Width = Me.GRPDetailsNonCurrentInvestmentinPartnership.Width - 40
            Me.GRPDetailsNonCurrentInvestmentinPartnership.BringToFront()
            Me.GRPDetailsNonCurrentInvestmentinPartnership.Text = "Details of non-current investment made in partnership firms For FY : " + Me.DiscloserFY
            Me.lblFY.Text = Me.DiscloserFY

            ClearSpread1(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, 0)
            LoadDetailsNonCurrentInvestmentinPartnership(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, Me.DiscloserFY, "NotesDetailsNonCurrentInvestmentInPartnershipFY12")

        End If

    End Sub

    ''' <summary>
    ''' Saving replaces, not merges. Every stored row for this company, year detail, FY and report
    ''' type is deleted first, then the grid rows are inserted again, so rows left out of the grid
    ''' are lost from the table.
    ''' </summary>
    Private Sub SaveHoriZontalSpreadDetailsNonCurrentInvestment(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal FYDetail As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        Dim I As Integer, j As Integer
        Dim Sqladp As SqlDataAdapter
        Dim ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim Cb As SqlCommandBuilder
        blnSaved = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Dim cmd As SqlCommand
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID = @CompanyID And YearDetail = @YearDetail  And FY = @FY  And ReportType = @ReportType"
        cmd = New SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", FYDetail)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        ' Runs right after the delete, so the fill normally returns no rows and only supplies the
        ' table schema for the new rows.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID = @CompanyID And YearDetail = @YearDetail  And FY = @FY  And ReportType = @ReportType"
        Sqladp = New SqlDataAdapter(StrSql, cnDraleTix)
        Sqladp.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Sqladp.SelectCommand.Parameters.AddWithValue("@YearDetail", FYDetail)
        Sqladp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        Sqladp.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Sqladp.SelectCommand.Transaction = tran
        Sqladp.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)
        ' Rows before introw are not saved, and the loop stops at NonEmptyRowCount, so a blank row
        ' in the middle ends the range early.
        For I = introw To Spread.NonEmptyRowCount - 1
            ' Rows whose column 1 has the (224,224,224) background are skipped and not written.
            If Spread.Cells(I, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                dr = dt.NewRow
                dr.Item("CompanyID") = intCompanyID
                dr.Item("FY") = FY
                dr.Item("ReportType") = intNatureOfReport
                dr.Item("YearDetail") = FYDetail
                For j = 0 To Spread.ColumnCount - 1
                    ' Column 8 is never written to the table.
                    If j <> 8 Then
                        ' Each cell's Tag must hold the name of a column in TableNameToSave, or
                        ' the item lookup fails for that row.
                        dr.Item(Spread.Cells(I, j).Tag) = Spread.Cells(I, j).Text
                    End If
                Next
                dt.Rows.Add(dr)
            End If
        Next
        ' The command builder produces the insert command that Update uses for the added rows. It
        ' needs the Select above to return the table's key columns.
        Cb = New SqlCommandBuilder
        Cb = New SqlCommandBuilder(Sqladp)
        Sqladp.InsertCommand = Cb.GetInsertCommand()
        Sqladp.InsertCommand.Transaction = tran
        Sqladp.Update(dt)
        tran.Commit()
        ' blnSaved becomes True only when every step above finishes. An exception leaves it False.
        blnSaved = True
        Catch ex As Exception
            tran.Rollback()
            Throw
        End Try
    End Sub
    Private Sub sprDetailsOfNonCurrentInvestment_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsOfNonCurrentInvestment.CellClick

    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub SprDetailsNonCurrentInvestmentinPartnership_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDetailsNonCurrentInvestmentinPartnership.Advance

    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex <> -1 Then
            Me.grpFootNote.Visible = True
            Me.grpFootNote.BringToFront()
            ' Column 0's Tag of the active row holds the element name. A Tag of Nothing gives an
            ' empty name.
            Me.lblElementName.Text = Trim(Me.sprNonCurrentInvestment_Sheet1.Cells(Me.sprNonCurrentInvestment_Sheet1.ActiveRowIndex, 0).Tag)
            ' Column 1 holds the current FY and column 2 the previous year. For any other column
            ' the label keeps its earlier text.
            If Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex = 1 Then
                Me.lblFootNoteFY.Text = strFY
            ElseIf Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex = 2 Then
                Me.lblFootNoteFY.Text = strPreviousYear
            End If
            intFootNoteRow = Me.sprNonCurrentInvestment_Sheet1.ActiveRowIndex
            intFootNoteColumn = Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex
            Me.txtFootNote.Text = Me.sprNonCurrentInvestment_Sheet1.Cells(Me.sprNonCurrentInvestment_Sheet1.ActiveRowIndex, Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub
    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        ' Only LightCyan cells hold disclosure text, and their Value is loaded as RTF.
        If Me.sprNonCurrentInvestment_Sheet1.Cells(Me.sprNonCurrentInvestment_Sheet1.ActiveRowIndex, Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = Me.sprNonCurrentInvestment_Sheet1.Cells(Me.sprNonCurrentInvestment_Sheet1.ActiveRowIndex, Me.sprNonCurrentInvestment_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub
    Private Sub SprDetailsNonCurrentInvestmentinPartnership_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsNonCurrentInvestmentinPartnership.CellDoubleClick
        LoadExcelData(SprDetailsNonCurrentInvestmentinPartnership_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprDetailsOfNonCurrentInvestment_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsOfNonCurrentInvestment.CellDoubleClick
        LoadExcelData(Me.sprDetailsOfNonCurrentInvestment_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteNonCurrentFirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteNonCurrentFirm.Click
        DeleteTableDetails1(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, Me.DiscloserFY, "NotesDetailsNonCurrentInvestmentInPartnershipFY12")
    End Sub

    Private Sub btnDeleteDetailsofNonCurrentInvestments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsofNonCurrentInvestments.Click
        DeleteTableDetails(Me.sprDetailsOfNonCurrentInvestment_Sheet1, Me.DiscloserFY, "NotesDetailsNonCurrentInvestmentFY12")
        ' Runs only when the details were deleted, which leaves their grid empty. It has no RelatedID
        ' filter, so all partnership rows for this year detail are removed along with the details.
        If Me.sprDetailsOfNonCurrentInvestment_Sheet1.NonEmptyRowCount = 0 Then DeleteTableDetails2(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, Me.DiscloserFY, "NotesDetailsNonCurrentInvestmentInPartnershipFY12")
    End Sub

    Private Sub DeleteTableDetails1(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Err_Handler
        Dim I As Integer, j As Integer
        ' Nothing is deleted or cleared unless the user answers Yes.
        If MsgBox("Do you want to delete Table Details", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> vbYes Then Exit Sub
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Dim cmd As SqlCommand
        ' Only partnership rows whose RelatedID matches lblRowId are deleted, meaning the rows for
        ' the parent row that last opened the grid.
        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", FY)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@RelatedID", Me.lblRowId.Text)
        cmd.ExecuteNonQuery()
        For I = 0 To Spread.NonEmptyRowCount - 1
            For j = StartColumn To Spread.NonEmptyColumnCount - 1
                ' Only visible columns are cleared, so hidden cells keep their values in the grid.
                If Spread.Columns.Get(j).Visible = True Then
                    Spread.Cells(I, j).Text = ""
                End If
            Next
        Next
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
Exit_Function:
        Exit Sub
' Any failure is logged and the sub exits without a message, so the grid may already be cleared
' even though the delete failed.
Err_Handler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment_DeleteTableDetails1")
        Resume Exit_Function
    End Sub

    Private Sub DeleteTableDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Err_Handler
        Dim I As Integer, j As Integer
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Dim cmd As SqlCommand
        ' There is no RelatedID filter, so this removes partnership rows for every parent row in
        ' this year detail.
        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID = @CompanyID And FY = @FY And YearDetail = @YearDetail And ReportType = @ReportType"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@YearDetail", FY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        For I = 0 To Spread.NonEmptyRowCount - 1
            For j = StartColumn To Spread.NonEmptyColumnCount - 1
                If Spread.Columns.Get(j).Visible = True Then
                    Spread.Cells(I, j).Text = ""
                End If
            Next
        Next
Exit_Function:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment_DeleteTableDetails2")
        Resume Exit_Function
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' This resets the cell flagged by the previous validation run. It must happen before
        ' frmValidation is closed, because the row comes from column 4 of its sheet.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidateSheet(sprNonCurrentInvestment_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataNonCurrentFirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidateDataNonCurrentFirm.Click
        ValidateBSDetailTable(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, Me.DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataNonCurrentInvestment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidateDataNonCurrentInvestment.Click
        ' Validation is refused on an empty details grid.
        If Me.sprDetailsOfNonCurrentInvestment_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please, Enter data in sheet and then Validate")
            Exit Sub
        End If
        If blnValidateData = True Then
            ' Row and column of the earlier flagged cell come from columns 4 and 5 of the
            ' validation sheet. The cell is set back to white.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = System.Drawing.Color.White
        End If
        frmValidation.Close()
        ValidateBSDetailTable(Me.sprDetailsOfNonCurrentInvestment_Sheet1, Me.DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(Me.sprDetailsOfNonCurrentInvestment) Then
            ' DeleteTableDetailsRowWise reads RelatedID from lblRowId, so the label must be
            ' updated before that call. It removes the grid row only when the user confirms.
            Me.lblRowId.Text = Me.sprDetailsOfNonCurrentInvestment_Sheet1.ActiveRowIndex
            DeleteTableDetailsRowWise(Me.sprDetailsOfNonCurrentInvestment_Sheet1, Me.DiscloserFY, "NotesDetailsNonCurrentInvestmentInPartnershipFY12")
        ElseIf Me.ActiveControl.Equals(Me.SprDetailsNonCurrentInvestmentinPartnership) Then
            Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    Private Sub DeleteTableDetailsRowWise(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToDelete As String, Optional ByVal StartColumn As Integer = 0)
        On Error GoTo Err_Handler
        ' If the user declines, no stored rows are deleted.
        If MsgBox("Do you want to Delete The 'Details' of This Row", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> vbYes Then Exit Sub
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Dim cmd As SqlCommand
        StrSql = "Delete From [" & TableNameToDelete & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And RelatedID = @RelatedID"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", FY)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.Parameters.AddWithValue("@RelatedID", Me.lblRowId.Text)
        cmd.ExecuteNonQuery()
        ' The rows below move up one, and their partnership rows with them.
        cmd.CommandText = "Update [" & TableNameToDelete & "] Set RelatedID = CAST(RelatedID AS int) - 1 Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType And CAST(RelatedID AS int) > CAST(@RelatedID AS int)"
        cmd.ExecuteNonQuery()
        Spread.ActiveRow.Remove()
Exit_Function:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment_DeleteTableDetails1")
        Resume Exit_Function
    End Sub

    Private Sub btnOk_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote is stored in the cell Note of the cell that was active when the panel
        ' was opened.
        Me.sprNonCurrentInvestment_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = Me.txtFootNote.Text
        Me.grpFootNote.Visible = False
        ' Marks the form as changed so the new or cleared footnote counts as unsaved data.
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.sprNonCurrentInvestment_Sheet1.Cells(intFootNoteRow, intFootNoteColumn).Note = ""
        Me.grpFootNote.Visible = False
        blnDataChange = True
    End Sub

End Class
