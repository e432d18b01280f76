''' <summary>
''' "OIC type firm / member audit firm", opened from frmMainForm's menu handler
''' OIcTypeFirmMemberAuditFirmToolStripMenuItem_Click, which calls only Show and BringToFront.
''' </summary>
Public Class frmOICFirmType
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Name = "frmOICFirmType"
        Me.Text = "OIC Type Firm / Member Audit Firm"
    End Sub
End Class
