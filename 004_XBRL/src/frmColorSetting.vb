''' <summary>
''' Lets the user choose an RGB colour and save it. Each of the three text boxes repaints
''' txtDisplayColor from all three values on every change, using Val then CByte: blank text counts
''' as 0, fractions are rounded, and a value outside 0 to 255 raises an overflow. Loading hides
''' frmMainForm.pnlMain and seeds 207, 239, 239. Button1 only opens ColorDialog1, and Button2 must
''' be clicked afterwards to copy its colour into the boxes. OK stores the three texts with
''' AddUpdateApplicationSetting and copies them into the shared intRed, intGreen and intBlue before
''' closing; Button3 does the same with 235, 228, 255.
''' </summary>
Public Class frmColorSetting

    Private Sub txtRed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRed.TextChanged
        txtDisplayColor.BackColor = Color.FromArgb(CByte(Val(txtRed.Text)), CByte(Val(txtGreen.Text)), CByte(Val(txtBlue.Text)))
    End Sub

    Private Sub frmColorSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMainForm.pnlMain.Visible = False
        txtRed.Text = 207
        txtGreen.Text = 239
        txtBlue.Text = 239
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        AddUpdateApplicationSetting("Red", txtRed.Text)
        AddUpdateApplicationSetting("Green", txtGreen.Text)
        AddUpdateApplicationSetting("Blue", txtBlue.Text)
        intRed = Val(txtRed.Text)
        intGreen = Val(txtGreen.Text)
        intBlue = Val(txtBlue.Text)
        Me.Close()
    End Sub

    Private Sub txtGreen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGreen.TextChanged
        txtDisplayColor.BackColor = Color.FromArgb(CByte(Val(txtRed.Text)), CByte(Val(txtGreen.Text)), CByte(Val(txtBlue.Text)))
    End Sub

    Private Sub txtBlue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBlue.TextChanged
        txtDisplayColor.BackColor = Color.FromArgb(CByte(Val(txtRed.Text)), CByte(Val(txtGreen.Text)), CByte(Val(txtBlue.Text)))
    End Sub

    Private Sub ColorDialog1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColorDialog1.Disposed

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ColorDialog1.ShowDialog()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txtRed.Text = ColorDialog1.Color.R
        txtGreen.Text = ColorDialog1.Color.G
        txtBlue.Text = ColorDialog1.Color.B
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txtRed.Text = "235"
        txtGreen.Text = "228"
        txtBlue.Text = "255"
        AddUpdateApplicationSetting("Red", txtRed.Text)
        AddUpdateApplicationSetting("Green", txtGreen.Text)
        AddUpdateApplicationSetting("Blue", txtBlue.Text)
        intRed = Val(txtRed.Text)
        intGreen = Val(txtGreen.Text)
        intBlue = Val(txtBlue.Text)
        Me.Close()
    End Sub
End Class
