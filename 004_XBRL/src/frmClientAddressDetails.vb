''' <summary>
''' Asks a licensed user for the client's address after the update check. No table of the
''' program holds client addresses, so the dialog only collects them.
''' </summary>
Public Class frmClientAddressDetails

    Private Sub frmClientAddressDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
    End Sub

End Class
