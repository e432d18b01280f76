' Stand-in for the vendor's CIGetMAC COM library: GetMacClass.GetMACAddress answers the site key,
' the comma-separated MAC addresses (12 hex digits each) of the site-key server's network
' interfaces. Only this machine can be asked here; another PC name answers an "error" text, as
' the library does when it can't reach the server.
Imports System.Net.NetworkInformation

Namespace Global.CIGetMAC

    Public Class GetMacClass

        ''' <summary>strServerName: the site-key server PC; strStoredSiteKey and blnNetwork are
        ''' taken as the callers pass them but change nothing when the server is this machine.</summary>
        Public Function GetMACAddress(ByVal strServerName As String, ByVal strStoredSiteKey As String, ByVal blnNetwork As Boolean) As String
            Dim strName As String = Trim(strServerName)
            If strName <> "" AndAlso strName <> "." AndAlso
               UCase(strName) <> UCase(Environment.MachineName) AndAlso
               UCase(strName) <> UCase(System.Net.Dns.GetHostName()) AndAlso
               LCase(strName) <> "localhost" Then
                Return "error: site key server " & strName & " not reachable"
            End If
            Dim lstMac As New List(Of String)
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                Dim strMac As String = nic.GetPhysicalAddress().ToString()
                If strMac.Length = 12 AndAlso strMac <> "000000000000" AndAlso Not lstMac.Contains(strMac) Then
                    lstMac.Add(strMac)
                End If
            Next
            If lstMac.Count = 0 Then Return "error: no network adapter"
            Return String.Join(",", lstMac)
        End Function

    End Class

    Public Class GetMacClassClass
        Inherits GetMacClass
    End Class

End Namespace
