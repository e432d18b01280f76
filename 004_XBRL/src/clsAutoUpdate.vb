Imports Newtonsoft.Json

Public Class clsAutoUpdate

    Public Shared strDefaultLink As String
    Public Shared strDefaultLinkDescription As String
    Public Shared strDefaultMsg As String

    Public Shared strUpdateMsg As String
    Public Shared strUpdateLink As String
    Public Shared strNewChangeLink As String
    Public Shared strOnlineVersion As String

    ''' <summary>
    ''' The parameter hides the Shared field of the same name, so that field is not set here and the
    ''' value only fills the balloon text. Returns False when no update is reported or on any error.
    ''' </summary>
    Public Shared Function CheckUpdateXBRL(strOnlineVersion As String) As Boolean
        Try
            ' Sets TLS 1.2 for the whole process, not just this request.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim APIRes As APIResp = Nothing
            Using client As New Net.WebClient
                Using reader As New IO.StreamReader(client.OpenRead("https://updates.vendor.example/api/productversion?productname=GalreRen%20XBRL%20Commercial%20and%20Industrial%20MCA%20filing%20(F.Y.2025-2026)&type=AutoUpdate"))
                    APIRes = JsonConvert.DeserializeObject(Of APIResp)(reader.ReadToEnd)
                End Using
            End Using
            ' If APIRes comes back Nothing, the NullReferenceException lands in the Catch.
            If APIRes.Status_cd = "1" Then
                ' Data holds a second JSON string, which is deserialized again to get the product
                ' link.
                strUpdateLink = JsonConvert.DeserializeObject(Of DownloadProductLink)(APIRes.Data).ProductLink
            Dim trayIcon = New System.Windows.Forms.NotifyIcon() With {
                .Icon = System.Drawing.SystemIcons.Application,
            .BalloonTipTitle = "GalreRen Auto Update",
                .BalloonTipText = "Update available." & vbCrLf & "Trying to Download and Install new GalreRen XBRL F.Y. 2025-2026 Version " & strOnlineVersion & " in background.",
                .BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info,
                .Visible = True
            }
            trayIcon.ShowBalloonTip(30)
            GalreRenUpdate.Updater.Update(strUpdateLink)
                Return True
            End If
        Catch ex As Exception
            ' Unreachable-server errors are matched by exact message text and stay silent; any
            ' other error is shown in a message box.
            If Not (Err.Description = "The remote name could not be resolved: 'updates.vendor.example'" Or Err.Description = "Unable to connect to the remote server") Then
                MsgBox(Err.Description)
            End If
        End Try

    End Function

End Class
