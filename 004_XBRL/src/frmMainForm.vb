' Designer-generated partial main window declaring a background worker, two menu items exposed for
' event handling, and private fields for a date, a display flag, a message, a link and a version
' string.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so methods of this class can attach to its events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ImportDataFromBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindCINFromNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private dtCurrentDate As DateTime
    Private blnDisplayMassage As Boolean
    Private strMassageToDisplay As String
    Private strNotificationLink As String
    Private strOnlineVersion As String

End Class
