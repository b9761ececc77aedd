' Working replacement for the Scripting.FileSystemObject of the Windows scripting runtime (no COM
' here). DataMngmnt creates it with CreateObject and calls only FileExists.
Namespace Global.Scripting

    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return System.IO.File.Exists(FileSpec)
        End Function
    End Class

End Namespace
