' Working replacement for the shell's Shell32.Shell and its zip folders (no COM here). A folder is
' a directory or a .zip file seen as a folder; CopyHere copies files, or extracts a zip's entries,
' into the directory.
Imports System.IO
Imports System.IO.Compression

Namespace Global.Shell32

    Public Class Shell
        Public Function [NameSpace](ByVal vDir As Object) As Folder
            Return New ShellFolder(CStr(vDir))
        End Function
    End Class

    Public Class FolderItems
        Implements IEnumerable

        Friend ReadOnly Source As ShellFolder

        Friend Sub New(ByVal source As ShellFolder)
            Me.Source = source
        End Sub

        Private Function Names() As List(Of String)
            Dim list As New List(Of String)
            If Source.IsZip Then
                Using zip As ZipArchive = ZipFile.OpenRead(Source.Path)
                    For Each entry As ZipArchiveEntry In zip.Entries
                        list.Add(entry.FullName)
                    Next
                End Using
            Else
                list.AddRange(Directory.GetFileSystemEntries(Source.Path))
            End If
            Return list
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Names().GetEnumerator()
        End Function
    End Class

    Friend Class ShellFolder
        Implements Folder

        Friend ReadOnly Path As String

        Friend Sub New(ByVal path As String)
            Me.Path = path
        End Sub

        Friend ReadOnly Property IsZip As Boolean
            Get
                Return File.Exists(Path) AndAlso Path.ToLowerInvariant().EndsWith(".zip")
            End Get
        End Property

        Public ReadOnly Property Title As String Implements Folder.Title
            Get
                Return System.IO.Path.GetFileName(Path)
            End Get
        End Property

        Public Function Items() As FolderItems Implements Folder.Items
            Return New FolderItems(Me)
        End Function

        ' vOptions 4 means no progress dialog; nothing is shown here anyway. Existing files are
        ' replaced, as the shell does once the user agrees.
        Public Sub CopyHere(ByVal vItem As Object, ByVal vOptions As Object) Implements Folder.CopyHere
            ' Only a FolderItems object is taken here, while the shell also takes a path string or
            ' a FolderItem. From a directory, only its top-level files are copied, with no
            ' subfolders, and the copy is done before the call returns.
            Dim source As ShellFolder = CType(vItem, FolderItems).Source
            Directory.CreateDirectory(Path)
            If source.IsZip Then
                Using zip As ZipArchive = ZipFile.OpenRead(source.Path)
                    For Each entry As ZipArchiveEntry In zip.Entries
                        Dim target As String = System.IO.Path.Combine(Path, entry.FullName.Replace("\", "/"))
                        If entry.FullName.EndsWith("/") Then
                            Directory.CreateDirectory(target)
                        Else
                            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(target))
                            entry.ExtractToFile(target, True)
                        End If
                    Next
                End Using
            Else
                For Each f As String In Directory.GetFiles(source.Path)
                    File.Copy(f, System.IO.Path.Combine(Path, System.IO.Path.GetFileName(f)), True)
                Next
            End If
        End Sub
    End Class

End Namespace
