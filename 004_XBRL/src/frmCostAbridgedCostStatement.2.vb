' Saves and deletes the rows of the abridged cost statement grid in one database table, keyed by
' company, financial year and report type. Save hands the grid to XBRLCostAudit and reads the
' shared blnSaved flag once that call returns. Delete removes the stored rows and then clears the
' grid. Closing checks blnDataChange, which only a successful save clears, to decide whether to
' ask the user and whether to cancel the close.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class frmCostAbridgedCostStatement
    Inherits System.Windows.Forms.Form

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' A closed or broken shared connection is replaced by a new one built from
        ' strRegConnectionString before the delete runs.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdNew As New System.Data.SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdNew.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' A null strFY is sent as an empty string, so the parameter always has a value.
        cmdNew.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdNew.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdNew.ExecuteNonQuery()
        ' The grid is cleared only after the delete succeeds; if the query throws, control jumps
        ' to the handler and the rows stay on screen.
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
' Errors are logged and reported to the user, and the caller never gets an
' exception.
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatement - btnDelete_Click")
        MsgBox("Data not Deleted", MsgBoxStyle.Critical)
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprTypeOfIndirectTaxesOfCompany, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        XBRLCostAudit.SaveVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, cboFY.Text, "Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015", 1)
        ' blnDataChange is cleared only on success, which lets FormClosing tell whether the save
        ' called from there worked.
        If blnSaved = True Then blnDataChange = False
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatement_ btnSave_Click")
        MsgBox("Data not Saved")
        Resume L0
    End Sub

    Private Sub frmCostAbridgedCostStatement_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The prompt appears only when there are unsaved edits and saving is enabled; answering No
        ' lets the close go ahead without saving.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' A failed save leaves blnDataChange set, and the close is then cancelled so the
                ' changes stay on screen.
                btnSave_Click(sender, e)
                If blnDataChange = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' This runs on every close that goes ahead, whether or not the changes were saved.
        deleteFormStatus(Me.Name)
    End Sub


End Class
