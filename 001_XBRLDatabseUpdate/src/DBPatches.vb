' Opens the shared SQL Server connection used by the database patch code and provides a reversible
' character-shift encoding. ConnectToDatabase reads the connection string from an XML settings
' file beside the executable, may switch it to the master catalog, opens cnTpForms and records the
' working database name in XBRLDBName. The public fields are module-wide state, so set
' ConnectToBackDatabase and any preset strConnectionString before calling ConnectToDatabase.
Imports System.IO
Imports System.Data.SqlClient.SqlException
Imports System.Data.Sql
Imports System.Xml

Partial Module DBPatches
    Public DBUpdateCommand As New SqlClient.SqlCommand
    Public sqlReaderTPForms As SqlClient.SqlDataReader
    Public sqlCmdTPForms As New SqlClient.SqlCommand
    Public cnTpForms As New SqlClient.SqlConnection
    Public ConnectToBackDatabase As Boolean
    Public GalreRenITTables, dbVersion As String
    Public strSQL, DBUpdatestring As String
    Public strConnectionString As String
    Public Major As Integer
    Public Minor As Integer
    Public XBRLDBName As String

    Public Sub ConnectToDatabase()

        'New SQL connection

        Try

            Dim ds As New DataSet

            ' The 2025 settings file is preferred; when only the older file exists it is copied to
            ' the 2025 name first, so later runs take the first branch.
            If Dir(Application.StartupPath & "\ApplicationSetting2025.xml") <> "" Then

                Dim xmlfile As String = Application.StartupPath & "\ApplicationSetting2025.xml"
                ds.ReadXml(xmlfile)
            ElseIf Dir(Application.StartupPath & "\ApplicationSetting12.xml") <> "" Then
                Dim xmlfile As String = Application.StartupPath & "\ApplicationSetting2025.xml"
                File.Copy(System.Windows.Forms.Application.StartupPath & "\ApplicationSetting12.xml", xmlfile)
                ds.ReadXml(xmlfile)
            End If
            ' A connection string set by the caller wins; otherwise the row whose KeyName is
            ' SQLConnectionString supplies KeyValue. If no settings file was read, the DataSet has
            ' no tables and this lookup throws into the Catch.
            If strConnectionString = "" Then
                If ds.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                    strConnectionString = CStr(ds.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue"))
                End If
            End If
            ' End stops the whole application, not just this method.
            If strConnectionString = "" Then
                End
            End If
            If Trim(strConnectionString) <> "" Then
                If ConnectToBackDatabase Then
                    ' Only the first segment starting with Initial Catalog (any case) is replaced,
                    ' then the segments are rejoined with semicolons, e.g. "Data Source=S;Initial
                    ' Catalog=X" becomes "Data Source=S;Initial Catalog = master ".
                    Dim strSplit = Split(strConnectionString, ";")
                    Dim i As Integer
                    For i = 0 To strSplit.length - 1
                        If UCase(Trim(strSplit(i))).StartsWith(UCase(Trim("Initial Catalog"))) Then
                            strSplit(i) = "Initial Catalog = master "
                            Exit For
                        End If
                    Next
                    strConnectionString = ""
                    For i = 0 To strSplit.length - 1
                        If strConnectionString = "" Then
                            strConnectionString = strSplit(i)
                        Else
                            strConnectionString = strConnectionString + ";" + strSplit(i)
                        End If
                    Next
                End If
                If Trim(strConnectionString) = "" Then
                    End
                End If

                cnTpForms = New SqlClient.SqlConnection(strConnectionString)
                cnTpForms.Open()
                ' On a master connection the earlier XBRLDBName is kept.
                If ConnectToBackDatabase = False Then
                    XBRLDBName = cnTpForms.Database
                End If
                If String.IsNullOrEmpty(XBRLDBName) Then XBRLDBName = "GalreRen XBRL 2012"

            Else
                MsgBox("Can not connect to Database Server.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            ' Any failure shows the message and ends the application.
            MsgBox(ex.Message, MsgBoxStyle.Question)
            End
        End Try


    End Sub

    Public Function EncryptString(ByVal strIn As String) As String
        Dim lngX As Integer
        Dim x As String
        x = ""

        ' Each character code is raised by 127, e.g. "A" (65) becomes Chr(192); DecryptString
        ' subtracts 127 to restore it.
        For lngX = 1 To Len(strIn)
            x = x & Chr(Asc(Mid$(strIn, lngX, 1)) + 127)
        Next lngX
        EncryptString = x

    End Function

    Public Function DecryptString(ByVal strIn As String) As String
        Dim lngX As Integer
        Dim x As String
        x = ""

        For lngX = 1 To Len(strIn)
            x = x & Chr(Asc(Mid$(strIn, lngX, 1)) - 127)
        Next lngX
        DecryptString = x

    End Function

End Module
