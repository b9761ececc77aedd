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
Public Class TurningSessionTests
    <Fact>
    Public Sub NewTurningFileStoresEventsDrawsTheHistoryAndSavesTheSummary()
        Dim main As RecordingSession = Ui.Main()
        Dim file As String = IO.Path.Combine(Ui.Profile, "turning.txt")
        Dim summary As String = IO.Path.Combine(Ui.Profile, "summary.txt")
        For Each answer As String In {"2", "300", "1"}
            Ui.AnswerInput(answer)
        Next
        Ui.FileAnswers.Enqueue(file)
        Dim turn As TurnInputData = Ui.Run(Function()
                                               main.CreateNewTurningFileToolStripMenuItem.PerformClick()
                                               Return Global.LabBook.My.MyProject.Forms.TurnInputData
                                           End Function)
        Assert.StartsWith("TTVer1.1 , 2 , 300 , ", IO.File.ReadAllLines(file)(0))
        Ui.TakeMessages()
        Ui.Run(Sub()
                   Assert.False(Global.LabBook.My.MyProject.Forms.frmInitialCond.Visible)
                   turn.cmdStoreEvent.PerformClick()
               End Sub)
        Assert.Contains("There is no datum to store", Ui.TakeMessages())
        For tt As Integer = 0 To 1
            Dim index As Integer = tt
            Ui.Run(Sub()
                       DataMngmnt.TTBtn(index).PerformClick()
                       Dim init As frmInitialCond = Global.LabBook.My.MyProject.Forms.frmInitialCond
                       init.txtInitDirect.SelectedItem = "N"
                       init.Inidepth.Text = CStr(100 * (index + 1))
                       init.cmdOK.PerformClick()
                       turn.txtNewTurns.Text = "8"
                       turn.cmdStoreEvent.PerformClick()
                   End Sub)
        Next
        Assert.Equal(2S, ArrayAsText.Get_LastEvent_Num(2))
        Assert.Equal(500S, DataMngmnt.arrData(2, 2).TotDepth)
        Assert.Matches("(?m)^2\*\t2\t.*\t8\tN\t500\t", IO.File.ReadAllText(file))
        Dim hist As TetHist = Ui.Run(Function()
                                         turn.TetHistCmd.PerformClick()
                                         Return Global.LabBook.My.MyProject.Forms.TetHist
                                     End Function)
        Assert.Equal(4S, DataMngmnt.NbNoteNodes)
        Ui.Run(Sub()
                   hist.TetrodeNb.Value = 1
                   hist.DrawOne.PerformClick()
               End Sub)
        Assert.Equal(2S, DataMngmnt.NbNoteNodes)
        Ui.FileAnswers.Enqueue(summary)
        Ui.Run(Sub() turn.SaveSummaryToolStripMenuItem.PerformClick())
        Assert.Equal(ArrayAsText.Todays_Horiz_String(), IO.File.ReadAllText(summary))
        Assert.StartsWith(file, IO.File.ReadAllText(summary))
        Assert.Contains("500", IO.File.ReadAllText(summary))
        Ui.Run(Sub()
                   hist.Close()
                   turn.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelledOpenAndCreateLeaveLabBookRunning()
        Dim main As RecordingSession = Ui.Main()
        Ui.TakeMessages()
        For Each answer As String In {"2", "300", "1"}
            Ui.AnswerInput(answer)
        Next
        For Each item As ToolStripMenuItem In {main.StartTurningSessionToolStripMenuItem, main.CreateNewTurningFileToolStripMenuItem, main.StartTurningSessionToolStripMenuItem}
            Ui.Run(Sub() item.PerformClick())
            Assert.False(Ui.Run(Function() Global.LabBook.My.MyProject.Forms.TurnInputData.Visible))
        Next
        Assert.DoesNotContain("Unhandled", Ui.TakeMessages())
    End Sub
End Class
