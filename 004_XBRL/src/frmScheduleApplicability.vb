''' <summary>
''' Keeps one applicability value per schedule row of a spreadsheet grid for the current company,
''' financial year and report type, stored in the [Applicability Of Schedule] table. On load the
''' form hides the main form's panel, takes its colour from the shared RGB values and fills column 1
''' of the grid from stored rows, matched by the tag in column 0. Saving replaces the whole stored
''' set in one transaction: it deletes every row for that company, year and report type, then
''' inserts one row per non-empty grid row. The connection, company id, strFY, report type and
''' StrSql are all shared globals.
''' </summary>
Public Class frmScheduleApplicability
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrorHandler
        Dim oDaScheduleApplicability As SqlClient.SqlDataAdapter
        Dim oDSScheduleApplicability As New DataSet
        Dim oDTScheduleApplicability As New DataTable
        Dim intRowIndex As Integer
        Dim oTran As SqlClient.SqlTransaction = Nothing

        ' If the shared connection is closed or broken, a new one is built from
        ' strRegConnectionString and opened in its place, so later code on this form uses the new
        ' connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        oTran = cnDraleTix.BeginTransaction()
        ' Both the delete and the later insert run on oTran, so a failure at any point before
        ' Commit leaves the old rows in place. A Nothing strFY is bound as an empty string.
        StrSql = "Delete From [Applicability Of Schedule] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim oCmdDeleteScheduleApplicability As New SqlClient.SqlCommand(StrSql, cnDraleTix, oTran)
        oCmdDeleteScheduleApplicability.Parameters.AddWithValue("@FY", If(strFY, ""))
        oCmdDeleteScheduleApplicability.ExecuteNonQuery()
        ' Straight after the delete this query returns no rows. It still gives the DataTable its
        ' columns for NewRow and gives the command builder a source for the INSERT. It must join
        ' oTran because the connection has a pending transaction.
        StrSql = "Select * From [Applicability Of Schedule] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
        oDaScheduleApplicability = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        oDaScheduleApplicability.SelectCommand.Transaction = oTran
        oDaScheduleApplicability.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        oDaScheduleApplicability.Fill(oDSScheduleApplicability, "Applicability Of Schedule")
        oDTScheduleApplicability = oDSScheduleApplicability.Tables("Applicability Of Schedule")

        Dim oDRScheduleApplicability As DataRow
        ' A row whose column-0 Tag is Nothing raises an error here, which sends control to the
        ' handler and rolls back the delete too.
        For intRowIndex = 0 To sprSchedule_Sheet1.NonEmptyRowCount - 1
            oDRScheduleApplicability = oDTScheduleApplicability.NewRow
            oDRScheduleApplicability("CompanyID") = intCompanyID
            oDRScheduleApplicability("FY") = strFY
            oDRScheduleApplicability("ScheduleName") = sprSchedule_Sheet1.Cells(intRowIndex, 0).Tag.Trim
            oDRScheduleApplicability("Applicability") = sprSchedule_Sheet1.Cells(intRowIndex, 1).Text
            oDRScheduleApplicability("ReportType") = intNatureOfReport

            oDTScheduleApplicability.Rows.Add(oDRScheduleApplicability)
        Next
        Dim oCB As New SqlClient.SqlCommandBuilder
        ' The builder derives the INSERT from the select. The generated command does not carry the
        ' transaction, so it is attached before Update sends one INSERT per added row.
        oCB = New SqlClient.SqlCommandBuilder(oDaScheduleApplicability)
        oDaScheduleApplicability.InsertCommand = oCB.GetInsertCommand()
        oDaScheduleApplicability.InsertCommand.Transaction = oTran
        oDaScheduleApplicability.Update(oDTScheduleApplicability)
        oTran.Commit()

ExitHere:
        Exit Sub
ErrorHandler:
        ' Rolling back restores the deleted rows. Resume ExitHere clears the error state before
        ' leaving.
        Errors.LogError(Err.Description, "frmScheduleApplicability _ SaveScheduleApplicability")
        RollbackTransaction(oTran)
        MsgBox("The schedule applicability could not be saved.", MsgBoxStyle.Exclamation)
        Resume ExitHere
    End Sub
    Private Sub LoadSchedule()
        On Error GoTo ErrorHandler
        Dim oDSSchedule As New DataSet
        Dim oDTSchedule As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [Applicability Of Schedule] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim oDASchedule As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        oDASchedule.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        oDASchedule.Fill(oDSSchedule, "Applicability Of Schedule")
        oDTSchedule = oDSSchedule.Tables("Applicability Of Schedule")
        ' With nothing stored, the grid keeps the texts it already has.
        If oDTSchedule.Rows.Count <= 0 Then Exit Sub

        Dim lngRowIndex As Integer
        Dim strScheduleName As String
        For lngRowIndex = 0 To sprSchedule_Sheet1.NonEmptyRowCount - 1
            strScheduleName = sprSchedule_Sheet1.Cells(lngRowIndex, 0).Tag.Trim
            ' Only the first stored row whose ScheduleName equals the tag is used, and a DBNull
            ' applicability shows as an empty cell. Grid rows with no stored match are blanked.
            If oDTSchedule.Select("ScheduleName ='" & strScheduleName & "'").Length > 0 Then
                sprSchedule_Sheet1.Cells(lngRowIndex, 1).Text = IIf(IsDBNull(oDTSchedule.Select("ScheduleName ='" & strScheduleName & "'")(0)("Applicability")), "", oDTSchedule.Select("ScheduleName ='" & strScheduleName & "'")(0)("Applicability"))
            Else
                sprSchedule_Sheet1.Cells(lngRowIndex, 1).Text = ""
            End If
        Next
ExitHere:
        Exit Sub
ErrorHandler:
        Errors.LogError(Err.Description, "frmScheduleApplicability _ LoadSchedule")
        Resume ExitHere
    End Sub

    Private Sub frmScheduleApplicability_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        LoadSchedule()
    End Sub

    Private Sub sprSchedule_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprSchedule.KeyDown
        Dim intRow As Integer = sprSchedule_Sheet1.ActiveRowIndex
        Dim intCol As Integer = sprSchedule_Sheet1.ActiveColumnIndex
        ' Delete or Escape clears the active cell only when that cell is selected and not locked,
        ' so locked schedule names cannot be erased.
        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape) AndAlso (sprSchedule_Sheet1.IsSelected(intRow, intCol) And Not sprSchedule_Sheet1.Cells(intRow, intCol).Locked) Then
            sprSchedule_Sheet1.Cells(intRow, intCol).ResetText()
        End If
    End Sub
End Class
