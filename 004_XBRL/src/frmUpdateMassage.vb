' A message dialog reached through the shared DefInstance property, which builds a new form
' whenever the stored one is missing or disposed. Its OK button closes it.
Imports System.Net

Public Class frmUpdateMassage

    Private Shared m_FormDefInstance As frmUpdateMassage
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmUpdateMassage
        Get
            ' A disposed form cannot be shown again, so it is replaced rather than returned.
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_FormDefInstance = New frmUpdateMassage()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_FormDefInstance
        End Get
        Set(ByVal value As frmUpdateMassage)
            m_FormDefInstance = value
        End Set
    End Property

    Private Sub frmUpdateMassage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
1:
        On Error Resume Next
    End Sub

    Private Function LoadImageFromUrl(ByVal url As String) As Image
        ' With errors suppressed, a failed request or a non-image response makes the function
        ' return Nothing instead of throwing.
        On Error Resume Next
        Dim req As WebRequest
        req = WebRequest.Create(url)
        Dim response As WebResponse
        response = req.GetResponse
        Return Image.FromStream(response.GetResponseStream)
    End Function

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
4:
        Me.Close()
    End Sub

End Class
