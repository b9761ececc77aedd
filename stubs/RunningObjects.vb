' Replacement for Visual Basic's GetObject(, ProgId): Mono keeps no table of running COM servers,
' so the run-time's GetObject never finds one. A stand-in host program enters itself here by its
' ProgId when it is created; GetObject answers with that instance while the program holds it, and
' any other call goes on to Microsoft.VisualBasic.Interaction.GetObject.
Module RunningObjects
    Private ReadOnly Running As New Dictionary(Of String, WeakReference)(StringComparer.OrdinalIgnoreCase)

    Public Sub EnterRunningObject(ByVal progId As String, ByVal instance As Object)
        SyncLock Running
            Running(progId) = New WeakReference(instance)
        End SyncLock
    End Sub

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If String.IsNullOrEmpty(PathName) AndAlso [Class] IsNot Nothing Then
            SyncLock Running
                If Running.ContainsKey([Class]) AndAlso Running([Class]).Target IsNot Nothing Then Return Running([Class]).Target
            End SyncLock
        End If
        Return Microsoft.VisualBasic.Interaction.GetObject(PathName, [Class])
    End Function
End Module
