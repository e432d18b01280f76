''' <summary>
''' The fallback RTF to HTML converter of the instance-document writers: set rtf, read html (a whole
''' HTML page, which the callers write to a .htm file). RtfPipe does the conversion.
''' </summary>
Public Class RTFtoHTML

    Private strRTF As String = ""

    Public Property rtf() As String
        Get
            Return strRTF
        End Get
        Set(ByVal value As String)
            strRTF = value
        End Set
    End Property

    Public ReadOnly Property html() As String
        Get
            Return RtfPipe.Rtf.ToHtml(strRTF)
        End Get
    End Property
End Class
