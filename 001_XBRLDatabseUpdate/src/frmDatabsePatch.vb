' Either opens the backup dialog or patches the database, depending on the first command-line
' argument. With "BackUp" or "BackUpFromXBRL", the form hides and shows the backup dialog; the
' second argument also sets the second flag. Otherwise it checks that two settings files exist,
' connects, reads the stored version row and runs each update step in ascending order.
Imports System.Data.SqlClient

Public Class frmDatabsePatch
    Public blnRunAutobackUp As Boolean
    Public blnEntAutobackUp As Boolean

    Private ArgCommandArgument As String
    Private Sub frmDatabsePatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            blnRunAutobackUp = False
            blnEntAutobackUp = False

            ArgCommandArgument = ""

            If My.Application.CommandLineArgs.Count > 0 Then
                ArgCommandArgument = My.Application.CommandLineArgs.Item(0)
            End If

            ' Only the first argument is compared, with exact case, so any other value takes the
            ' patch path.
            If ArgCommandArgument = "BackUp" Then
                blnRunAutobackUp = True
                Me.Hide()
                frmBackUp.ShowDialog()
            ElseIf ArgCommandArgument = "BackUpFromXBRL" Then
                blnRunAutobackUp = True
                blnEntAutobackUp = True
                Me.Hide()
                frmBackUp.ShowDialog()

            End If
            If Not blnRunAutobackUp Then
                ' If either settings file is missing next to the executable, End stops the
                ' application before any database work.
                If (Dir(Application.StartupPath & "\ApplicationSetting2025.xml", FileAttribute.Normal) = "") Then
                    End
                ElseIf (Dir(Application.StartupPath & "\ApplicationSetting12.xml", FileAttribute.Normal) = "") Then
                    End
                End If

                ConnectToDatabase()
                CreateTableDatabaseVersion()

                Dim Cmd As SqlCommand

                strSQL = "Select * From [DatabaseVersion]"

                Cmd = New SqlCommand(strSQL, cnTpForms)
                Cmd.CommandTimeout = 0
                Dim Rs As SqlDataReader = Cmd.ExecuteReader
                ' Only the first row is read, and null columns fall back to an empty string or
                ' zero.
                If Rs.Read Then
                    dbVersion = IIf(IsDBNull(Rs!Version), "", Rs!Version)
                    Dim dbMajor As Integer = IIf(IsDBNull(Rs!Major), 0, Rs!Major)
                    Dim dbMinor As Integer = IIf(IsDBNull(Rs!Minor), 0, Rs!Minor)

                End If
                Rs.Close()

                ' The steps run in this order whatever version was read, and dbVersion is set only
                ' after each step returns.
                UpdateDatabaseTo17_0_0()
                dbVersion = "17.0.0"

                UpdateDatabaseTo18_0_0()
                dbVersion = "18.0.0"

                UpdateDatabaseTo19_0_0()
                dbVersion = "19.0.0"

                UpdateDatabaseTo20_0_0()
                dbVersion = "20.0.0"

                UpdateDatabaseTo25_0_0()
                dbVersion = "25.0.0"
                MsgBox("GalreRen XBRL Database updated to " & dbVersion, MsgBoxStyle.Information, "Verify Database")
            End If

        Catch ex As Exception
            ' On any error the message is shown, and Finally still closes the form unless a backup
            ' was requested.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            If Not blnRunAutobackUp Then
                Me.Close()
            End If
        End Try
    End Sub
End Class
