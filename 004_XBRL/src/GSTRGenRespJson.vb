Public Class DownloadProductLink
    Public Property Id As Integer
    Public Property ProductName As String
    Public Property ProductLink As String
    Public Property Type As String
    Public Property Version As String
    Public Property NotifyEMail As String
    ''' <summary>
    ''' Json.NET leaves UpdateDetails out of the serialized output when it is Nothing, instead of
    ''' writing a null entry.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty(NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
    Public Property UpdateDetails As String
End Class
''' <summary>
''' Every field is a String, so BlockLicense and the version values are kept as text with no parsing
''' or checks here.
''' </summary>
Public Class UpdateDetsils
    Public Property CurrentSoftwareVersion As String
    Public Property ChangesInVersion As String
    Public Property NotificationLink As String
    Public Property NotificationMsg As String
    Public Property BlockLicense As String
    Public Property PopupMsg As String
    Public Property PopupLink As String
End Class
''' <summary>
''' Status_cd and Data are both plain strings, and this class does not parse Data any further.
''' </summary>
Public Class APIResp
    Public Property Status_cd As String
    Public Property Data As String
End Class
