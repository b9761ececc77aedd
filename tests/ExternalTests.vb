Imports LabBook

<Collection("UI")>
Public Class ExternalTests
    <Fact>
    Public Sub AcquisitionServerConnectConfirmEventsAndDisconnect()
        Dim main As RecordingSession = Ui.Main()
        ' The default ConnectToCheetah instance is taken here so the later menu click can be
        ' checked to reuse it.
        Dim connect As ConnectToCheetah = Ui.Run(Function() Global.LabBook.My.MyProject.Forms.ConnectToCheetah)
        Ui.Run(Sub()
                   connect.Show()
                   connect.ServerName.Text = "localhost"
                   connect.ConnectBtn.PerformClick()
               End Sub)
        Assert.True(DataMngmnt.CheetahOn)
        Assert.True(connect.mNetComClient.AreWeConnected())
        ' Earlier messages are drained so the match below sees only the confirmation text.
        Ui.TakeMessages()
        Ui.Run(Sub()
                   ' The main window's connect item brings back the same window instance, not a
                   ' new one.
                   main.ConnectCheetah.PerformClick()
                   Assert.Same(connect, Global.LabBook.My.MyProject.Forms.ConnectToCheetah)
                   connect.IPconfirmBtn.PerformClick()
               End Sub)
        Assert.Matches("Server Name and IP: .*\(127\.0\.0\.1\) Curr tstamp: \d+", Ui.TakeMessages())
        ' User(2) posts the event "Reward given" to the server, checked through the client's list
        ' of posted events.
        Ui.Run(Sub() main.User(2).PerformClick())
        Assert.Contains("Reward given", connect.mNetComClient.PostedEvents)
        Dim reply As String = ""
        connect.mNetComClient.SendCommand("-NoSuchCommand", reply)
        ' An unknown command gets a reply starting with -1, unlike the 0 that starts replies to
        ' known commands.
        Assert.StartsWith("-1", reply)
        Ui.Run(Sub() connect.DisconnectBtn_Click(Nothing, EventArgs.Empty))
        Assert.False(DataMngmnt.CheetahOn)
        ' Once disconnected, CheetahOn is false and a new connection attempt to another host
        ' returns False.
        Assert.False(connect.mNetComClient.ConnectToServer("192.0.2.1"))
    End Sub

    <Fact>
    Public Sub MatlabConnectRunAndCopyToThePage()
        Dim main As RecordingSession = Ui.Main()
        Dim matlab As MatlabInteraction = ConnectMatlab()
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   matlab.CopyCmd.Checked = True
                   matlab.CopyResp.Checked = True
                   ' 2 + 3*4 is 14, and x / 7 then gives ans = 2; with both copy boxes ticked,
                   ' each command with its ">> " prompt and each answer land on the page.
                   matlab.InpCmd.Text = "x = 2 + 3*4"
                   matlab.SendToMatlab.PerformClick()
                   matlab.InpCmd.Text = "x / 7"
                   matlab.SendToMatlab.PerformClick()
               End Sub)
        Dim page As String = Ui.Run(Function() main.SessionNote.Text)
        Assert.Contains(">> x = 2 + 3*4", page)
        Assert.Matches("x =\s+14", page)
        Assert.Matches("ans =\s+2", page)
        ' Execute called directly on the shared Matlab object returns the error text for the
        ' undefined y.
        Assert.Contains("Undefined function or variable 'y'", CStr(DataMngmnt.Matlab.Execute("y + 1")))
    End Sub

    <Fact>
    Public Sub MatlabConfirmSeesTheSessionAndDisconnectEndsIt()
        Ui.Main()
        ConnectMatlab()
        ' Messages are drained before the click so the returned text is the confirmation alone.
        Dim confirm As Func(Of String) = Function()
                                              Ui.TakeMessages()
                                              Ui.Run(Sub()
                                                         Global.LabBook.My.MyProject.Forms.ConnectToMatlab.Show()
                                                         Global.LabBook.My.MyProject.Forms.ConnectToMatlab.IPconfirmBtn.PerformClick()
                                                     End Sub)
                                              Return Ui.TakeMessages()
                                          End Function
        Assert.Contains("Matlab is running", confirm())
        Ui.Run(Sub()
                   Dim connect As ConnectToMatlab = Global.LabBook.My.MyProject.Forms.ConnectToMatlab
                   connect.DisconnectBtn.PerformClick()
                   Assert.False(connect.Visible)
                   Assert.False(Global.LabBook.My.MyProject.Forms.MatlabInteraction.Visible)
               End Sub)
        Assert.False(DataMngmnt.MatlabOn)
        ' A full collection with finalizers run is forced after the disconnect, so objects
        ' released by it are finalized before the second check.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Assert.Contains("Matlab is not running", confirm())
        ' Connecting again must bring the interaction window back, so a session can be opened
        ' after a disconnect.
        Dim again As MatlabInteraction = ConnectMatlab()
        Assert.True(Ui.Run(Function() again.Visible))
    End Sub

    Private Function ConnectMatlab() As MatlabInteraction
        ' The connect window is used only when no session is on, so tests share one session.
        If Not DataMngmnt.MatlabOn Then
            Ui.Run(Sub()
                       Dim connect As ConnectToMatlab = Global.LabBook.My.MyProject.Forms.ConnectToMatlab
                       connect.Show()
                       connect.ServerName.Text = ""
                       connect.ConnectBtn.PerformClick()
                   End Sub)
        End If
        ' The messages collected so far serve as the failure text, so a failed connection shows
        ' why.
        Assert.True(DataMngmnt.MatlabOn, Ui.TakeMessages())
        Return Ui.Run(Function() Global.LabBook.My.MyProject.Forms.MatlabInteraction)
    End Function

    <Fact>
    Public Sub MatlabScriptByEnterSaveAndClearHistory()
        Ui.Main()
        Dim matlab As MatlabInteraction = ConnectMatlab()
        Dim script As String = IO.Path.Combine(Ui.Profile, "steps.m")
        IO.File.WriteAllLines(script, {"% set up", "a = 6", "b = a * 7"})
        Dim saved As String = IO.Path.Combine(Ui.Profile, "history.txt")
        ' Two file names are queued in the order the clicks ask for them: the script to run, then
        ' the history file to save.
        Ui.FileAnswers.Enqueue(script)
        Ui.FileAnswers.Enqueue(saved)
        Ui.Run(Sub()
                   matlab.ClearHistoryToolStripMenuItem.PerformClick()
                   matlab.ExecuteScriptToolStripMenuItem.PerformClick()
                   matlab.InpCmd.Text = "b - 2"
                   ' Pressing Enter in the command box is raised as a key-down event to send b -
                   ' 2.
                   Ui.Raise(matlab.InpCmd, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   matlab.SaveHistoryToolStripMenuItem.PerformClick()
               End Sub)
        Dim history As String = IO.File.ReadAllText(saved)
        Assert.DoesNotContain("set up", history)
        ' The comment line "% set up" is skipped, and 6, 6 * 7 = 42 and 42 - 2 = 40 follow their
        ' ">> " commands in order.
        Assert.Matches(">> a = 6\s+a =\s+6\s+>> b = a \* 7\s+b =\s+42\s+>> b - 2\s+ans =\s+40", history)
        Ui.Run(Sub()
                   ' The first clear, before the script, keeps history from earlier tests out of
                   ' the saved file; this one must leave CmdHist empty.
                   matlab.ClearHistoryToolStripMenuItem.PerformClick()
                   Assert.Equal("", matlab.CmdHist.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ButtonBoxMessagesAndOnScreenButtonsReachThePage()
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub()
                   ' A notebook file under the profile is set for this test and cleared again at
                   ' the end.
                   DataMngmnt.NoteBook_FileName = IO.Path.Combine(Ui.Profile, "box.txt")
                   main.SessionNote.Text = ""
                   main.ConnectToButtonBoxToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(DataMngmnt.BBoxOn, Ui.TakeMessages())
        Dim box As BBoxInteractionWindow = Ui.Run(Function() Global.LabBook.My.MyProject.Forms.BBoxInteractionWindow)
        Assert.Equal("Left", Ui.Run(Function() DataMngmnt.BBoxBtn(0).Text))
        Assert.Matches("^Ini File: \.\.\.share/LabBook[/\\]BBoxInteraction\.ini$", Ui.Run(Function() box.IniFileName.Text))
        ' The message is written straight into the box's LastLabBookMessage control; after the
        ' wait it reaches the page with a "->BtnBox: " prefix and the control is emptied.
        DataMngmnt.BBoxvi.SetControlValue("LastLabBookMessage", "Lever 2 pressed")
        Ui.Pump(1500)
        Assert.Contains("->BtnBox: Lever 2 pressed", Ui.Run(Function() main.SessionNote.Text))
        Assert.Equal("", DataMngmnt.BBoxvi.GetControlValue("LastLabBookMessage"))
        ' On-screen button 2 writes "Nose poke" with the same prefix.
        Ui.Run(Sub() DataMngmnt.BBoxBtn(2).PerformClick())
        Assert.Contains("->BtnBox: Nose poke", Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   ' The connect item is clicked once more before the notebook file name is
                   ' cleared.
                   main.ConnectToButtonBoxToolStripMenuItem.PerformClick()
                   DataMngmnt.NoteBook_FileName = ""
               End Sub)
    End Sub
End Class
