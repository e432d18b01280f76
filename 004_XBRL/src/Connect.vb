Imports System.Data.SqlClient

Public Class Connect

    Shared Function GetTable(ByVal sql As String) As DataTable
        '//
        '// This method will be used for displaying the records on Grid
        '//
        If cnDraleTix.State <> ConnectionState.Open Then
            cnDraleTix.Open()
        End If
        Dim da As New SqlDataAdapter(sql, cnDraleTix)
        Dim dt As DataTable = New DataTable
        da.Fill(dt)
        Return dt
    End Function

    Shared Function Getsqlvalue(ByVal sql As String, Optional ByVal t As SqlTransaction = Nothing) As String

        Dim reader As SqlDataReader
        Dim cmd As New SqlCommand
        '//
        '// This function will only be used for integer and single value from the databases
        '//
        Dim varReturnValue As String


        If cnDraleTix.State <> ConnectionState.Open Then
            cnDraleTix.Open()
        End If
        If t Is Nothing Then 'if the stransaction is null means we are not using the t at this point
            cmd = New SqlCommand(sql, cnDraleTix)
        Else
            cmd = New SqlCommand(sql, cnDraleTix, t)
        End If

        reader = Nothing
        varReturnValue = ""
        Try
            reader = cmd.ExecuteReader

            If reader.Read() Then
                varReturnValue = reader.Item(0).ToString
            Else
                varReturnValue = ""
            End If
        Finally
            If reader IsNot Nothing Then
                reader.Close()
            End If
            cmd.Dispose()
            cmd = Nothing
            If t Is Nothing Then
                cnDraleTix.Close()
            End If
        End Try


        Return IIf(IsDBNull(varReturnValue), "", varReturnValue)
    End Function


    Shared Sub RunSql(ByVal sql As String)
        '//
        '// Generic method used for Insert,Update and Delete.
        '//
        Dim cmd As New SqlCommand

        If cnDraleTix.State <> ConnectionState.Open Then

            cnDraleTix = New SqlConnection(strSqlConnection)

            cnDraleTix.Open()

        End If

        cmd = New SqlCommand(sql, cnDraleTix)
        Try
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
            cnDraleTix.Close()
        End Try
    End Sub

    Shared Sub OpenConnection()
        If cnDraleTix.State <> ConnectionState.Open Then
            cnDraleTix = New SqlConnection(strSqlConnection)
            cnDraleTix.Open()
        End If
    End Sub

End Class
