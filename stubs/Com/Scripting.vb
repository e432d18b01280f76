' Stand-in for the Windows Scripting Runtime (scrrun.dll) object that 004 creates with
' CreateObject("Scripting.FileSystemObject"): GetFile, File.OpenAsTextStream and TextStream
' Read / Write / Close, doing the same file work with System.IO. Compiled into 004 so that
' CreateObject finds the class by its ProgId.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Global.Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public Function GetFile(ByVal FilePath As String) As File
            If Not IO.File.Exists(FilePath) Then
                Throw New FileNotFoundException("File not found", FilePath)
            End If
            Return New File(FilePath)
        End Function

    End Class

    Public Class File

        Private ReadOnly strPath As String

        Friend Sub New(ByVal FilePath As String)
            strPath = FilePath
        End Sub

        ''' <summary>IOMode 1 = ForReading, 2 = ForWriting (empties the file), 8 = ForAppending;
        ''' Format -1 = Unicode (UTF-16 with its byte-order mark), 0 = ANSI, -2 = system default.</summary>
        Public Function OpenAsTextStream(Optional ByVal IOMode As Integer = 1, Optional ByVal Format As Integer = 0) As TextStream
            Return New TextStream(strPath, IOMode, Format)
        End Function

    End Class

    Public Class TextStream

        Private objReader As StreamReader
        Private objWriter As StreamWriter

        Friend Sub New(ByVal FilePath As String, ByVal IOMode As Integer, ByVal Format As Integer)
            Dim enc As Encoding = If(Format = -1, New UnicodeEncoding(False, True), Encoding.GetEncoding(1252))
            If IOMode = 1 Then
                objReader = New StreamReader(FilePath, enc, Format = -1)
            Else
                objWriter = New StreamWriter(FilePath, IOMode = 8, enc)
            End If
        End Sub

        ''' <summary>Reads up to Characters characters; at the end of the file it fails as the
        ''' scripting runtime does ("Input past end of file").</summary>
        Public Function Read(ByVal Characters As Integer) As String
            If objReader Is Nothing Then Throw New IOException("Bad file mode")
            If objReader.Peek() < 0 Then Throw New EndOfStreamException("Input past end of file")
            Dim buffer(Characters - 1) As Char
            Dim intRead As Integer = objReader.ReadBlock(buffer, 0, Characters)
            Return New String(buffer, 0, intRead)
        End Function

        Public Sub Write(ByVal Text As String)
            If objWriter Is Nothing Then Throw New IOException("Bad file mode")
            objWriter.Write(Text)
        End Sub

        Public Sub Close()
            If objReader IsNot Nothing Then objReader.Dispose()
            If objWriter IsNot Nothing Then objWriter.Dispose()
            objReader = Nothing
            objWriter = Nothing
        End Sub

    End Class

End Namespace
