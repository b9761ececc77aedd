Imports LabBook

<Collection("UI")>
Public Class AnnounceTests
    <Fact>
    Public Sub AcknowledgedAnnouncementWaitsUntilTheFileChanges()
        Dim main As RecordingSession = Ui.Main()
        Dim file As String = IO.Path.Combine(Ui.Profile, "News.txt")
        IO.File.WriteAllText(file, "Meeting at ten")
        Dim shown As Func(Of Boolean) = Function() Global.LabBook.My.MyProject.Forms.Announce.Visible
        Ui.Run(Sub()
                   DataMngmnt.DoAnnouncements = True
                   DataMngmnt.Announce_FileName = file
                   main.Show_Announce(file)
                   Dim ann As Announce = Global.LabBook.My.MyProject.Forms.Announce
                   Assert.True(ann.Visible)
                   Assert.Equal("Meeting at ten", ann.TheText.Text)
                   ann.RemindOnExit.Checked = True
                   ann.AckButton.PerformClick()
               End Sub)
        Assert.True(DataMngmnt.ShowAnnounceOnExit)
        ' A new start reads the list back from the settings.
        Ui.Run(Sub()
                   main.AnnFileList = New AnnList("LabBook", 10)
                   main.Show_Announce(file)
               End Sub)
        Assert.False(Ui.Run(shown))
        IO.File.WriteAllText(file, "Meeting moved to eleven")
        IO.File.SetLastWriteTime(file, Now.AddMinutes(1))
        Ui.Run(Sub() main.Show_Announce(file))
        Assert.True(Ui.Run(shown))
        Ui.Run(Sub()
                   Global.LabBook.My.MyProject.Forms.Announce.Close()
                   DataMngmnt.DoAnnouncements = False
                   DataMngmnt.ShowAnnounceOnExit = False
               End Sub)
    End Sub
End Class

<Collection("UI")>
Public Class TurningHistoryTests
    <Fact>
    Public Sub HistoryDrawsAllTetrodesThenOne()
        Ui.Main()
        Dim hist As TetHist = Ui.Run(Function()
                                         For tt As Short = 1 To 2
                                             For ev As Short = 1 To 3
                                                 DataMngmnt.arrData(tt, ev).Direct = "D"
                                                 DataMngmnt.arrData(tt, ev).TotDepth = CShort(tt * 100 * ev)
                                                 DataMngmnt.arrData(tt, ev).TheDate = Today
                                             Next
                                         Next
                                         Dim h As TetHist = Global.LabBook.My.MyProject.Forms.TetHist
                                         h.Show()
                                         Return h
                                     End Function)
        Assert.True(hist.AllTetrodes)
        Assert.Equal(6S, DataMngmnt.NbNoteNodes)
        Assert.Contains("D", Ui.Run(Function() hist.EventsText.Text))
        Ui.Run(Sub() hist.draw_One(2))
        Assert.True(hist.SingleTetrode)
        Assert.Equal(3S, DataMngmnt.NbNoteNodes)
        Assert.Equal(2S, DataMngmnt.NoteNodes(0).TetrodeIndex)
        Assert.True(DataMngmnt.NoteNodes(2).y > DataMngmnt.NoteNodes(0).y)
        Ui.Run(Sub()
                   hist.Close()
                   For tt As Short = 1 To 2
                       For ev As Short = 1 To 3
                           DataMngmnt.arrData(tt, ev).Direct = Nothing
                       Next
                   Next
               End Sub)
    End Sub
End Class
