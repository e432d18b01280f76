' Stand-in for the Windows shell automation object that 004 creates with
' CreateObject("Shell.Application") to unpack a zip: NameSpace(path), Folder.Items and
' Folder.MoveHere(item). A zip opened as a folder is read with System.IO.Compression, and moving
' one of its items into a folder extracts it there. Compiled into 004 so that CreateObject finds
' the class by its ProgId.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices

Namespace Global.Shell32

    <ProgId("Shell.Application")>
    Public Class Shell

        ''' <summary>The folder or zip file at the path, or Nothing when there is none.</summary>
        Public Function [NameSpace](ByVal vDir As Object) As Folder
            Dim strPath As String = CStr(vDir).Replace("\"c, Path.DirectorySeparatorChar)
            If Directory.Exists(strPath) OrElse File.Exists(strPath) Then
                Return New Folder(strPath)
            End If
            Return Nothing
        End Function

    End Class

    Public Class Folder

        Private ReadOnly strPath As String

        Friend Sub New(ByVal FolderPath As String)
            strPath = FolderPath
        End Sub

        ''' <summary>The top-level entries: files and folders of a directory, or of a zip file.</summary>
        Public Function Items() As List(Of FolderItem)
            Dim lst As New List(Of FolderItem)
            If Directory.Exists(strPath) Then
                For Each strEntry As String In Directory.GetFileSystemEntries(strPath)
                    lst.Add(New FolderItem(strEntry, Nothing, Path.GetFileName(strEntry)))
                Next
            Else
                Dim names As New List(Of String)
                Using zip As ZipArchive = ZipFile.OpenRead(strPath)
                    For Each entry As ZipArchiveEntry In zip.Entries
                        Dim strTop As String = entry.FullName.Replace("\"c, "/"c).Split("/"c)(0)
                        If strTop <> "" AndAlso Not names.Contains(strTop) Then names.Add(strTop)
                    Next
                End Using
                For Each strTop As String In names
                    lst.Add(New FolderItem(strPath, strTop, strTop))
                Next
            End If
            Return lst
        End Function

        ''' <summary>Moves a file or folder here; an item of a zip is extracted here (the zip is left as it is).</summary>
        Public Sub MoveHere(ByVal vItem As Object, Optional ByVal vOptions As Object = Nothing)
            Dim item As FolderItem = CType(vItem, FolderItem)
            Dim strTarget As String = Path.Combine(strPath, item.Name)
            If item.ZipEntry Is Nothing Then
                If Directory.Exists(item.Path) Then
                    Directory.Move(item.Path, strTarget)
                Else
                    File.Move(item.Path, strTarget)
                End If
                Return
            End If
            Using zip As ZipArchive = ZipFile.OpenRead(item.Path)
                For Each entry As ZipArchiveEntry In zip.Entries
                    Dim strName As String = entry.FullName.Replace("\"c, "/"c)
                    If strName = item.ZipEntry OrElse strName.StartsWith(item.ZipEntry & "/") Then
                        Dim strOut As String = Path.Combine(strPath, strName.Replace("/"c, Path.DirectorySeparatorChar))
                        If strName.EndsWith("/") Then
                            Directory.CreateDirectory(strOut)
                        Else
                            Directory.CreateDirectory(Path.GetDirectoryName(strOut))
                            entry.ExtractToFile(strOut, True)
                        End If
                    End If
                Next
            End Using
        End Sub

    End Class

    Public Class FolderItem

        Friend ReadOnly Path As String
        Friend ReadOnly ZipEntry As String
        Friend ReadOnly Name As String

        Friend Sub New(ByVal ItemPath As String, ByVal Entry As String, ByVal ItemName As String)
            Path = ItemPath
            ZipEntry = Entry
            Name = ItemName
        End Sub

    End Class

End Namespace
