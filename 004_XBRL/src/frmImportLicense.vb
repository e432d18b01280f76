Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO

Public Class frmImportLicense
   
    ''' <summary>
    ''' Cancelling the dialog leaves the current path in txtLicensePath unchanged.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim OpenFD As New OpenFileDialog

        OpenFD.Filter = "GalreRen XBRL License File (*.tpl)|*.tpl|All files (*.*)|*.*"
        OpenFD.FilterIndex = 0

        If OpenFD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            txtLicensePath.Text = OpenFD.FileName
        End If

    End Sub
    ''' <summary>
    ''' Reads the license file as fixed-width character fields and writes them to the database. It
    ''' updates or inserts one LicenseDetails row, then replaces every LicenseProducts row. The
    ''' fields must be read in file order, so no read can be removed or resized without shifting
    ''' every later field.
    ''' </summary>
    Sub ImportLicFile()

        Dim CurrentDir As String
        Dim H1Key As String
        Dim strVal As String
        Dim lenOfStr As Long
        Dim fso As Object, tf As Object
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim sqlAdp As Data.SqlClient.SqlDataAdapter
        Dim i As Short, intCount As Integer
        Dim Dsproduct As DataSet
        Dim dtproduct As DataTable
        Dim Productcmd As SqlDataAdapter
        Dim row As DataRow

        ' Any error jumps to ErrHandler, which logs it and exits without telling the user. Each
        ' database write commits on its own, so writes made before a failure stay in place.
        On Error GoTo ErrHandler

        ' Reopens the shared connection when it is closed or broken, because the adapters and
        ' commands below all use it.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        SetHKey()

        CurrentDir = txtLicensePath.Text

        If Dir(CurrentDir) = "" Then
            MsgBox("File Not Found.Please give the correct file", MsgBoxStyle.Information)
            Exit Sub
        End If

        fso = CreateObject("Scripting.FileSystemObject")
        ' FileSystemObject constants: 1 opens the file for reading and -1 reads it as Unicode, so
        ' each read(n) call counts characters.
        tf = fso.GetFile(CurrentDir).OpenAsTextStream(1, -1)

        'Check for read File
        H1Key = DecryptString(tf.read(1))

        ' If the first decrypted character is "1", the import stops without any message.
        If H1Key = "1" Then
            tf.Close()
            Exit Sub
        Else
            H1Key = DecryptString(tf.read(1))
        End If

        ' This 10-character field is later saved exactly as read, still encrypted, as
        ' ActivationCycleNo.
        strVal = tf.read(10)

        lenOfStr = Val(Trim$(DecryptString(strVal)))

        If H1Key = "1" Then
            tf.Close()
            Exit Sub
        End If

        '**Saving License Details
        StrSql = "Select * From LicenseDetails"
        sqlAdp = New SqlDataAdapter(StrSql, cnDraleTix)
        sqlAdp.Fill(ds, "LicenseDetails")
        dt = ds.Tables("LicenseDetails")

        ' Only the first existing row is overwritten, and these values are saved as read, without
        ' decrypting them.
        If dt.Rows.Count > 0 Then
            dt.Rows(0).Item("TPCRN") = tf.read(10)
            dt.Rows(0).Item("Location") = tf.read(25)
            dt.Rows(0).Item("SiteKey") = tf.read(70)
            dt.Rows(0).Item("surrenderDate") = tf.read(22)
            dt.Rows(0).Item("ActivationCycleNo") = strVal
            ' Skips 45 characters so the next read lands on the product count.
            tf.read(45)
        Else
            row = dt.NewRow
            row("TPCRN") = tf.read(10)
            row("Location") = tf.read(25)
            row("SiteKey") = tf.read(70)
            row("surrenderDate") = tf.read(22)
            row("ActivationCycleNo") = strVal
            tf.read(45)
            dt.Rows.Add(row)
        End If

        ' The builder creates the insert and update commands from the SELECT; updating an existing
        ' row needs a key column in LicenseDetails.
        Dim _cmdbuilder As New SqlCommandBuilder
        _cmdbuilder = New SqlCommandBuilder(sqlAdp)

        sqlAdp.Update(dt)

        '** Delete the Records if Any in Table LicenseProducts

        StrSql = "DELETE FROM LicenseProducts"
        ' Every product row is deleted first, so the SELECT below returns an empty table that
        ' supplies only the schema.
        Dim SqlCmd = New SqlCommand(StrSql, cnDraleTix)
        SqlCmd.ExecuteNonQuery()

        '**Saving LicenseProducts
        intCount = Val(DecryptString(tf.read(5)))

        Dsproduct = New DataSet
        dtproduct = New DataTable

        StrSql = "Select * From LicenseProducts"
        Productcmd = New SqlDataAdapter(StrSql, cnDraleTix)
        Productcmd.Fill(Dsproduct, "LicenseProduct")
        dtproduct = Dsproduct.Tables("LicenseProduct")

        ' Val returns 0 for a non-numeric count, and then no products are read.
        For i = 1 To intCount
            row = dtproduct.NewRow
            Dim Products As String
            Products = tf.read(50)
            row("ProductName") = Products
            row("PCName") = tf.read(16)
            row("UnlimitedClientFlag") = tf.read(1)

            ' A skipped record has still used its 67 characters, so the stream stays aligned. For
            ' example, a count of 3 always consumes 201 characters.
            If DecryptString(Products).StartsWith("GalreRen XBRL") Then
                dtproduct.Rows.Add(row)
            End If
        Next

        Dim _cmdproductBuilder As New SqlCommandBuilder
        _cmdproductBuilder = New SqlCommandBuilder(Productcmd)
        Productcmd.Update(dtproduct)

        tf.Close()
        MsgBox("GalreRen XBRL License Imported Successfully. Please reopen the s/w to reflect the License Changes", MsgBoxStyle.Information)

ExitApp:
        Exit Sub

ErrHandler:
        Call LogError(Err.Description, "frmImportLicense - ImportLicFile")
        Resume ExitApp

    End Sub

    ''' <summary>
    ''' Called before the licence file is read. Nothing in the project says what key it set, and
    ''' nothing after it reads one, so it does no work.
    ''' </summary>
    Private Sub SetHKey()
    End Sub

    ''' <summary>
    ''' The form closes whether the import succeeded, stopped early or failed.
    ''' </summary>
    Private Sub btnImportLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportLicense.Click
        ImportLicFile()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmImportLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMainForm.pnlMain.Visible = False
        ' CByte throws if any colour value is outside the range 0 to 255.
        Me.BackColor = System.Drawing.Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
    End Sub
End Class
