Imports LabBook

<Collection("UI")>
Public Class AnnounceTests
    <Fact>
    Public Sub AcknowledgedAnnouncementWaitsUntilTheFileChanges()
        ' The main window is fetched once and reused through every step, so the AnnFileList it
        ' holds carries across the new start simulated below.
        Dim main As RecordingSession = Ui.Main()
        Dim file As String = IO.Path.Combine(Ui.Profile, "News.txt")
        IO.File.WriteAllText(file, "Meeting at ten")
        ' Visibility is read through a function rather than captured once, so each Ui.Run(shown)
        ' below checks the announcement form as it is at that moment.
        Dim shown As Func(Of Boolean) = Function() Global.LabBook.My.MyProject.Forms.Announce.Visible
        Ui.Run(Sub()
                   ' Both settings are set before Show_Announce, and the last block turns them off
                   ' again so later tests in the collection start without announcements.
                   DataMngmnt.DoAnnouncements = True
                   DataMngmnt.Announce_FileName = file
                   main.Show_Announce(file)
                   Dim ann As Announce = Global.LabBook.My.MyProject.Forms.Announce
                   Assert.True(ann.Visible)
                   Assert.Equal("Meeting at ten", ann.TheText.Text)
                   ' With the reminder ticked, acknowledging leaves ShowAnnounceOnExit set, which
                   ' is checked once the block has returned.
                   ann.RemindOnExit.Checked = True
                   ann.AckButton.PerformClick()
               End Sub)
        Assert.True(DataMngmnt.ShowAnnounceOnExit)
        ' A new start reads the list back from the settings.
        Ui.Run(Sub()
                   main.AnnFileList = New AnnList("LabBook", 10)
                   main.Show_Announce(file)
               End Sub)
        ' Same file, unchanged write time: the acknowledged announcement stays hidden after the
        ' new start.
        Assert.False(Ui.Run(shown))
        IO.File.WriteAllText(file, "Meeting moved to eleven")
        ' The write time is moved a minute ahead so it differs from the time the file had when
        ' acknowledged, even if both writes fall within one tick of the file system clock; only
        ' then is the changed file shown again.
        IO.File.SetLastWriteTime(file, Now.AddMinutes(1))
        Ui.Run(Sub() main.Show_Announce(file))
        Assert.True(Ui.Run(shown))
        ' Two announcements acknowledged in one session are both remembered.
        Dim other As String = IO.Path.Combine(Ui.Profile, "Seminar.txt")
        IO.File.WriteAllText(other, "Seminar at four")
        Ui.Run(Sub()
                   ' The changed announcement still on screen is acknowledged first, so this file
                   ' is acknowledged in its new state before the second file is shown.
                   Global.LabBook.My.MyProject.Forms.Announce.AckButton.PerformClick()
                   ' Announce_FileName is pointed at each file before its own Show_Announce call,
                   ' as the first block did.
                   DataMngmnt.Announce_FileName = other
                   main.Show_Announce(other)
                   Global.LabBook.My.MyProject.Forms.Announce.AckButton.PerformClick()
                   DataMngmnt.Announce_FileName = file
                   ' Showing both files again after both acknowledgements must leave the form
                   ' hidden, which shows the second acknowledgement did not push out the first.
                   main.Show_Announce(file)
                   main.Show_Announce(other)
               End Sub)
        Assert.False(Ui.Run(shown))
        Ui.Run(Sub()
                   ' Cleanup closes the form and clears the shared flags, because the default form
                   ' instance and DataMngmnt outlive this test.
                   Global.LabBook.My.MyProject.Forms.Announce.Close()
                   DataMngmnt.DoAnnouncements = False
                   DataMngmnt.ShowAnnounceOnExit = False
               End Sub)
    End Sub
End Class

<Collection("UI")>
Public Class TurningSessionTests
    ''' <summary>Answers the questions a new turning file asks: 2 electrodes, 300 microns a turn, clockwise down.</summary>
    Private Shared Sub AnswerTurningQuestions()
        ' The three answers are given in the order the new-file questions come, so reordering this
        ' array would feed the wrong value to each question.
        For Each answer As String In {"2", "300", "1"}
            Ui.AnswerInput(answer)
        Next
    End Sub

    ''' <summary>Makes the given turning file through the main window's menu and returns its window.</summary>
    Private Shared Function NewTurningFile(ByVal main As RecordingSession, ByVal file As String) As TurnInputData
        ' The answers and the file name are given before the click that asks for them; the window
        ' returned is the default instance the click shows.
        AnswerTurningQuestions()
        Ui.FileAnswers.Enqueue(file)
        Return Ui.Run(Function()
                          main.CreateNewTurningFileToolStripMenuItem.PerformClick()
                          Return Global.LabBook.My.MyProject.Forms.TurnInputData
                      End Function)
    End Function

    <Fact>
    Public Sub NewTurningFileStoresEventsDrawsTheHistoryAndSavesTheSummary()
        Dim main As RecordingSession = Ui.Main()
        Dim file As String = IO.Path.Combine(Ui.Profile, "turning.txt")
        Dim summary As String = IO.Path.Combine(Ui.Profile, "summary.txt")
        Dim turn As TurnInputData = NewTurningFile(main, file)
        ' The first line of a new file starts with its version tag followed by the answers, 2
        ' electrodes and 300 microns a turn.
        Assert.StartsWith("TTVer1.1 , 2 , 300 , ", IO.File.ReadAllLines(file)(0))
        ' Messages from creating the file are drained so the Contains below sees only what the
        ' empty store produced.
        Ui.TakeMessages()
        Ui.Run(Sub()
                   ' No electrode has been set up yet, so storing now is refused with a message.
                   Assert.False(Global.LabBook.My.MyProject.Forms.frmInitialCond.Visible)
                   turn.cmdStoreEvent.PerformClick()
               End Sub)
        Assert.Contains("There is no datum to store", Ui.TakeMessages())
        For tt As Integer = 0 To 1
            ' VB shares one For variable across all iterations, so it is copied into index to give
            ' each lambda the value of its own pass.
            Dim index As Integer = tt
            Ui.Run(Sub()
                       ' Clicking an electrode's button opens its initial-condition form;
                       ' electrode 0 starts at depth 100 and electrode 1 at 200.
                       DataMngmnt.TTBtn(index).PerformClick()
                       Dim init As frmInitialCond = Global.LabBook.My.MyProject.Forms.frmInitialCond
                       init.txtInitDirect.SelectedItem = "N"
                       init.Inidepth.Text = CStr(100 * (index + 1))
                       init.TTName.Text = "Lead" & index
                       init.cmdOK.PerformClick()
                       ' The event stored by OK is saved with the name just given.
                       Assert.Contains(" , Lead" & index & " , ", IO.File.ReadAllLines(file)(0))
                       ' After its start event, each electrode gets a second event of 8 turns.
                       turn.txtNewTurns.Text = "8"
                       turn.cmdStoreEvent.PerformClick()
                   End Sub)
        Next
        ' A turn count being typed as a negative number is 0 turns until its digits come.
        Ui.Run(Sub()
                   turn.txtNewTurns.Text = "-"
                   Assert.Equal("0", turn.txtNewDepth.Text)
                   ' Clearing the box leaves no half-typed entry behind for the steps that follow.
                   turn.txtNewTurns.Text = ""
               End Sub)
        ' Electrode 2 has two events, the one stored by OK and the one of 8 turns, and its depth
        ' goes from the 200 it started at to 500.
        Assert.Equal(2S, ArrayAsText.Get_LastEvent_Num(2))
        Assert.Equal(500S, DataMngmnt.arrData(2, 2).TotDepth)
        ' The saved line for that second event is tab-separated: the electrode number marked with
        ' an asterisk, event 2, the date columns, 8 turns, direction N and depth 500.
        Assert.Matches("(?m)^2\*\t2\t.*\t8\tN\t500\t", IO.File.ReadAllText(file))
        Dim hist As TetHist = Ui.Run(Function()
                                         turn.TetHistCmd.PerformClick()
                                         Return Global.LabBook.My.MyProject.Forms.TetHist
                                     End Function)
        ' Drawing the whole history gives 4 nodes, two events for each of the two electrodes.
        Assert.Equal(4S, DataMngmnt.NbNoteNodes)
        Ui.Run(Sub()
                   ' Choosing electrode 1 alone brings that down to its own 2 events.
                   hist.TetrodeNb.Value = 1
                   hist.DrawOne.PerformClick()
               End Sub)
        Assert.Equal(2S, DataMngmnt.NbNoteNodes)
        Ui.FileAnswers.Enqueue(summary)
        Ui.Run(Sub() turn.SaveSummaryToolStripMenuItem.PerformClick())
        ' The summary file holds exactly the text Todays_Horiz_String returns, which begins with
        ' the turning file's path and includes the depth 500.
        Assert.Equal(ArrayAsText.Todays_Horiz_String(), IO.File.ReadAllText(summary))
        Assert.StartsWith(file, IO.File.ReadAllText(summary))
        Assert.Contains("500", IO.File.ReadAllText(summary))
        ' Both windows are closed so the next test starts with them hidden.
        Ui.Run(Sub()
                   hist.Close()
                   turn.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AnotherFileRenamesTheButtonsACancelledNewKeepsItAndAnOldFileIsConvertedToANewName()
        Dim main As RecordingSession = Ui.Main()
        Dim first As String = IO.Path.Combine(Ui.Profile, "first-turning.txt")
        Dim second As String = IO.Path.Combine(Ui.Profile, "second-turning.txt")
        Dim turn As TurnInputData = NewTurningFile(main, first)
        ' The second file is a copy of the first with the names TT1 and TT2 written into it
        ' swapped for Left and Right, so opening it must relabel the buttons.
        IO.File.WriteAllText(second, IO.File.ReadAllText(first).Replace(" , TT1 , TT2 , ", " , Left , Right , "))
        Ui.FileAnswers.Enqueue(second)
        Ui.Run(Sub() turn.mnuFileOpen.PerformClick())
        Ui.Run(Sub()
                   Assert.Equal("Left", DataMngmnt.TTBtn(0).Text)
                   ' The relabelled button stays inside the window's frTabs container.
                   Assert.Same(turn.frTabs, DataMngmnt.TTBtn(0).Parent)
               End Sub)
        ' New, then cancelling its file name, leaves the open file as it was.
        Dim kept As String = IO.File.ReadAllText(second)
        ' Only the questions are answered here and no file name is given, which is what cancels
        ' the New.
        AnswerTurningQuestions()
        Ui.Run(Sub() turn.mnuFileNew.PerformClick())
        Assert.Equal(kept, IO.File.ReadAllText(second))
        ' A file of the older tab-separated format is converted into a new file, not over itself.
        Dim old As String = IO.Path.Combine(Ui.Profile, "old-turning.txt")
        Dim titles As String = "TT#" & vbTab & "Event#" & vbTab & "Date/Time" & vbTab & vbTab & vbTab & "Turns" & vbTab & "Dir" & vbTab & "Depth" & vbTab & "cell#" & vbTab & "Unused" & vbTab & "Notes"
        ' The old format is a tab-separated title line followed by one row per electrode, here
        ' electrodes 1 and 2, each at event 0.
        IO.File.WriteAllText(old, titles & vbCrLf & "1" & vbTab & "0" & vbCrLf & "2" & vbTab & "0" & vbCrLf)
        Ui.FileAnswers.Enqueue(old)
        Ui.Run(Sub()
                   turn.mnuFileOpen.PerformClick()
                   ' Saving right after opening shows where the converted data is written.
                   turn.Auto_Save_MainFile()
               End Sub)
        ' The converted data goes under the old name plus "_to_be_renamed", while the old file
        ' still begins with its title line.
        Assert.Equal(old & "_to_be_renamed", DataMngmnt.ElecTurningFileName)
        Assert.StartsWith(titles, IO.File.ReadAllText(old))
        Assert.True(IO.File.Exists(old & "_to_be_renamed"))
        Ui.Run(Sub() turn.Close())
        ' No step of opening, converting or closing may have produced an unhandled-exception
        ' message.
        Assert.DoesNotContain("Unhandled", Ui.TakeMessages())
    End Sub

    <Fact>
    Public Sub CancelledOpenAndCreateLeaveLabBookRunning()
        Dim main As RecordingSession = Ui.Main()
        Ui.TakeMessages()
        AnswerTurningQuestions()
        ' Start is clicked both before and after Create; the questions are answered once up front
        ' and no file name is given, so none of the three clicks may leave the turning window
        ' visible.
        For Each item As ToolStripMenuItem In {main.StartTurningSessionToolStripMenuItem, main.CreateNewTurningFileToolStripMenuItem, main.StartTurningSessionToolStripMenuItem}
            Ui.Run(Sub() item.PerformClick())
            Assert.False(Ui.Run(Function() Global.LabBook.My.MyProject.Forms.TurnInputData.Visible))
        Next
        ' Cancelling must not end in an unhandled exception, which would show up among the
        ' messages.
        Assert.DoesNotContain("Unhandled", Ui.TakeMessages())
    End Sub
End Class
