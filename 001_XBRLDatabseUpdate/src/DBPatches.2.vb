Imports System.Data.SqlClient

Partial Module DBPatches
    ''' <summary>
    ''' Creates [DatabaseVersion] on cnTpForms when the database lacks it, and leaves it as it is
    ''' when it exists. The updates insert four values with no column list: the version text, the
    ''' major and minor numbers, and the product name.
    ''' </summary>
    Public Sub CreateTableDatabaseVersion()
        Dim Cmd As New SqlCommand("Select * From sys.Tables Where name = @TableName", cnTpForms)
        Cmd.Parameters.AddWithValue("@TableName", "DatabaseVersion")
        Dim Rs As SqlDataReader = Cmd.ExecuteReader
        Dim blnExists As Boolean = Rs.HasRows
        Rs.Close()
        If blnExists Then Exit Sub

        DBUpdatestring = "CREATE TABLE [dbo].[DatabaseVersion]([Version] [nvarchar](20) NULL,[Major] [int] NULL,[Minor] [int] NULL,[Product] [nvarchar](100) NULL)"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub
End Module
