''' <summary>
''' View Disclosure: shows, read only, the disclosure text of the active grid cell. Callers set
''' Text and rtxtDisclosure.Rtf, then Show and BringToFront.
''' </summary>
Public Class frmDisclosure

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
