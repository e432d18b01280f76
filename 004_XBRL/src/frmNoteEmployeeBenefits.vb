' A child window of the main MDI form that edits employee-benefit note figures in a spreadsheet
' sheet, loading and saving them through shared helpers keyed by the name "NotesEmployeeBenefits".
' Save, load and close coordinate through shared flags: the save helper's outcome is read from
' blnSaved, a successful save clears blnDataChange, and blnLoadFromSave decides whether
' lblFillFrom shows. Closing with unsaved changes offers to save through the same button handler,
' and otherwise the form's status entry is removed. A separate loader fills sheet columns from
' database rows, one column per row, matching sheet rows to fields by the row-header tag.
Partial Public Class frmNoteEmployeeBenefits
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        MdiParent = My.Forms.frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The helper reports its outcome through blnSaved rather than a return value, so the flag
        ' is read right after the call.
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesEmployeeBenefits")
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
' Any runtime error during the save is logged and reported as not saved, and blnDataChange stays
' set, so a save started from the closing handler keeps the form open.
L1:     LogError(Err.Description, "frmNoteEmployeeBenefits_ btnSave_Click")
        MsgBox("Data Not Saved")
        Resume L0
    End Sub

    Private Sub LoadEmployeeBenefits()
        On Error GoTo L1
        LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesEmployeeBenefits")
        ' The label shows only when the load helper leaves blnLoadFromSave set.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteEmployeeBenefits _ LoadEmployeeBenefits")
        Resume L0
    End Sub

    Private Sub frmNoteEmployeeBenefits_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Saving through the button handler also clears blnDataChange; a save that fails
                ' keeps the form open.
                btnSave_Click(sender, e)
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Sub LoadHorizontalSpreadDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo L1
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        ' Cleared first so it ends True only when at least one row was written; an empty result or
        ' a runtime error leaves it False.
        blnLoadFromSave = False
        ' A closed or broken shared connection is rebuilt and opened before use.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim adp As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' The FY argument filters YearDetail while the shared strFY filters the FY column; a
        ' Nothing value is sent as an empty string.
        adp.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)

        Dim intArrayRow As Integer = 0
        Dim RowCount As Integer = 1
        ' The incoming introw value is discarded and the name is reused as the index into the
        ' returned rows.
        introw = 0
        If dt.Rows.Count <= 0 Then
            Exit Sub
        Else
            While introw <= dt.Rows.Count - 1
                dr = dt.Rows(introw)
                For intArrayRow = 0 To Spread.RowCount - 1
                    ' Cells shaded gray (224,224,224) are left untouched.
                    If Spread.Cells(intArrayRow, RowCount).BackColor <> System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer)) Then

                        ' Sheet rows 50–52, 56, 94 and 95 are skipped, while rows 53–55 have empty
                        ' cases and are filled like any other row.
                        Select Case intArrayRow
                            Case 50
                                Continue For
                            Case 51
                                Continue For
                            Case 52
                                Continue For
                            Case 53
                            Case 54
                            Case 55
                            Case 56
                                Continue For
                            Case 94
                                Continue For
                            Case 95
                                Continue For
                        End Select


                        ' Cells shaded (192,192,255) are skipped too; elsewhere the row-header Tag
                        ' names the field to read, and DBNull becomes empty text.
                        If Spread.Cells(intArrayRow, RowCount).BackColor <> System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)) Then
                            Dim FieldName As String = Spread.RowHeader.Rows(intArrayRow).Tag.Trim
                            Spread.Cells(intArrayRow, RowCount).Text = IIf(IsDBNull(dr(FieldName)) = True, "", dr(FieldName))
                        End If
                    End If
                Next
                introw = introw + 1
                ' Each data row fills the next column, so three rows returned in ID order land in
                ' columns 1, 2 and 3.
                RowCount = RowCount + 1
            End While
            blnLoadFromSave = True
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteEmployeeBenefit - LoadHorizontalSpreadDetails")
        Resume L0
    End Sub
End Class
