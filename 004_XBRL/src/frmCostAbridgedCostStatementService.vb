Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient

Partial Public Class frmCostAbridgedCostStatementService
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' A closed or broken shared connection is replaced by a new one before use, so later
            ' code sees the reopened cnDraleTix.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Every row for the current company, year and report type is removed, not only the
            ' cells shown.
            StrSql = "Delete From [Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmd.Parameters.AddWithValue("@FY", strFY)
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()
            ' The sheet is cleared only after the delete runs, so the grid matches the table.
            ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
' Errors are logged and shown to the user before the routine exits, so a failed delete is
' reported on screen.
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatementService - btnDelete_Click")
        MsgBox("Data not Deleted: " & Err.Description, MsgBoxStyle.Critical)
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The title has no space before "For", so "Sheet" with year "2015-16" prints as "SheetFor
        ' F.Y.2015-16".
        PrintSpreadSheet(sprTypeOfIndirectTaxesOfCompany, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        XBRLCostAudit.SaveVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, cboFY.Text, "Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015", 1)
        ' Success is read from the shared blnSaved flag rather than from a return value.
        If blnSaved = True Then
            ' The unsaved-changes flag is cleared only on success, so closing afterwards does not prompt.
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatementService_ btnSave_Click")
        Resume L0
    End Sub

    Private Sub frmCostAbridgedCostStatementService_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The save runs inside FormClosing, and closing always goes ahead whatever the
                ' answer or the save result.
                Call btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, whether or not the data was saved.
        deleteFormStatus(Me.Name)
    End Sub
End Class
