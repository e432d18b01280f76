' Stand-in for the vendor's self-updater library GalreRenUpdate: Updater.Update(link) downloads
' the new setup from the link into the temp folder. It installs nothing (no vendor setup can run
' here) and ends quietly when the link is empty or can't be fetched.
Imports System.IO
Imports System.Net

Namespace Global.GalreRenUpdate

    Public Class Updater

        Public Shared Sub Update(ByVal strLink As String)
            If String.IsNullOrEmpty(strLink) Then Exit Sub
            Try
                Dim strFile As String = Path.Combine(Path.GetTempPath(), Path.GetFileName(New Uri(strLink).LocalPath))
                Using client As New WebClient
                    client.DownloadFile(strLink, strFile)
                End Using
            Catch ex As Exception
                Debug.WriteLine("GalreRenUpdate: " & ex.Message)
            End Try
        End Sub

    End Class

End Namespace
