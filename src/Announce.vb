''' <summary>
''' Shows the announcement file's text. Acknowledging it puts the file on the announcement list
''' with its date, so it is not shown again until the file changes; the check box asks for it
''' again when LabBook closes.
''' </summary>
Public Class Announce

    Private Sub Announce_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RemindOnExit.Checked = ShowAnnounceOnExit
    End Sub

    Private Sub AckButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AckButton.Click
        RecordingSession.AnnFileList.Add(Announce_FileName, IO.File.GetLastWriteTime(Announce_FileName))
        Me.Close()
    End Sub

    Private Sub RemindOnExit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemindOnExit.CheckedChanged
        ShowAnnounceOnExit = RemindOnExit.Checked
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

End Class
