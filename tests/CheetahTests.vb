Imports LabBook

<Collection("UI")>
Public Class CheetahTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit calls Dispose after each test in this class, so a test ends disconnected from the
    ''' acquisition server even if an assertion failed part way.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub()
                   ' The click handler is called directly, so the connect window need not be shown
                   ' for the disconnect.
                   If DataMngmnt.CheetahOn Then Global.LabBook.My.MyProject.Forms.ConnectToCheetah.DisconnectBtn_Click(Nothing, EventArgs.Empty)
               End Sub)
    End Sub

    ''' <summary>
    ''' Connects through the connect window only when no connection is open, so tests can call it
    ''' repeatedly and share one session; either way it returns the default ConnectToCheetah
    ''' instance whose mNetComClient the tests use to query the server.
    ''' </summary>
    Friend Shared Function Connect() As ConnectToCheetah
        Ui.Main()
        Return Ui.Run(Function()
                          Dim c As ConnectToCheetah = Global.LabBook.My.MyProject.Forms.ConnectToCheetah
                          If Not DataMngmnt.CheetahOn Then
                              c.Show()
                              c.ServerName.Text = "localhost"
                              c.ConnectBtn.PerformClick()
                          End If
                          Return c
                      End Function)
    End Function

    ''' <summary>
    ''' Counts non-white pixels on a grid of every third column and row, so a 300 by 200 image is
    ''' sampled at 100 times 67, or 6700, points; box.Image must be a Bitmap, since any other image
    ''' makes CType throw and an empty box makes the Width read fail.
    ''' </summary>
    Private Shared Function Drawn(ByVal box As PictureBox) As Integer
        Dim bmp As Bitmap = CType(box.Image, Bitmap)
        Dim count As Integer = 0
        For x As Integer = 0 To bmp.Width - 1 Step 3
            For y As Integer = 0 To bmp.Height - 1 Step 3
                If bmp.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then count += 1
            Next
        Next
        Return count
    End Function

    <Fact>
    Public Sub CommandCenterDrivesAcquisitionWaveformsSettingsAndCommands()
        Dim main As RecordingSession = Ui.Main()
        Dim client = Connect().mNetComClient
        Dim reply As String = ""
        ' Acquisition is stopped first so the command center opens in its stopped state, with the
        ' button reading ACQ.
        client.SendCommand("-StopAcquisition", reply)
        Dim center As CheetahCommandCenter = Ui.Run(Function()
                                                        main.ViewCheetahData.PerformClick()
                                                        Return Global.LabBook.My.MyProject.Forms.CheetahCommandCenter
                                                    End Function)
        Ui.Run(Sub()
                   Assert.Equal("ACQ", center.CheetahStartStop.Text)
                   center.CheetahRecord.PerformClick()
                   ' Recording is refused while acquisition is off; starting acquisition turns the
                   ' button into Stop, and only then does Record turn green and the server report
                   ' recording.
                   Assert.Equal("Start Cheetah Before Recording...", center.MessageArea.Text)
                   center.CheetahStartStop.PerformClick()
                   Assert.Equal("Stop", center.CheetahStartStop.Text)
                   center.CheetahRecord.PerformClick()
                   Assert.Equal(Color.LightGreen, center.CheetahRecord.BackColor)
               End Sub)
        client.SendCommand("-GetDASState", reply)
        Assert.Equal("0 Recording", reply)
        Ui.Run(Sub()
                   center.cmbCheetahObjects.SelectedItem = "TT2"
                   ' Selecting an object shows its four input ranges, all 500 for TT2 at this
                   ' point.
                   Assert.Equal("500 500 500 500", center.InputRangeLabel.Text)
               End Sub)
        Ui.Pump(800)
        ' After Ui.Pump(800), more than 20 sampled pixels must be non-white, so waveforms from the
        ' selected object were drawn.
        Assert.True(Ui.Run(Function() Drawn(center.DataBox)) > 20)
        Ui.Run(Sub()
                   center.Threshold_1.Value = 80
                   ' Each control change reaches the server: threshold 1 becomes 80 beside the
                   ' other three at 100, and only the second range drops to 400.
                   center.InpRange2.Value = 400
               End Sub)
        client.SendCommand("-GetSpikeThreshold TT2", reply)
        Assert.Equal("0 80 100 100 100", reply)
        client.SendCommand("-GetInputRange TT2", reply)
        Assert.Equal("0 500 400 500 500", reply)
        ' Adjust steps the ranges from the averaged peaks of every 20 spikes, and the server takes them.
        Ui.Run(Sub() center.Adjustbox.Checked = True)
        Ui.Pump(2600)
        Dim ranges As String = Ui.Run(Function()
                                          ' While Adjustbox is checked the ranges change on their
                                          ' own, so it is cleared in the same call that reads them
                                          ' and nothing moves them between this read and the
                                          ' server query.
                                          center.Adjustbox.Checked = False
                                          Return String.Join(" ", New Decimal() {center.InpRange1.Value, center.InpRange2.Value, center.InpRange3.Value, center.InpRange4.Value})
                                      End Function)
        client.SendCommand("-GetInputRange TT2", reply)
        ' The ranges must have moved from 500 400 500 500, and the server must hold exactly the
        ' values the four boxes show.
        Assert.NotEqual("500 400 500 500", ranges)
        Assert.Equal("0 " & ranges, reply)
        Ui.Run(Sub()
                   ' The drawing is cleared before switching to CSC1, so the pixels counted next
                   ' come from that object's trace.
                   center.ClearWG.PerformClick()
                   center.cmbCheetahObjects.SelectedItem = "CSC1"
               End Sub)
        Ui.Pump(800)
        Assert.True(Ui.Run(Function() Drawn(center.DataBox)) > 20)
        Ui.Run(Sub()
                   center.AudioBox.Checked = True
                   ' The GO button keeps its drawn size: Mono draws no caption on the button the font scaling shrank.
                   Assert.Equal(New Size(55, 28), center.SendComButton.Size)
                   center.Command.Text = "-GetDASState"
                   center.SendComButton.PerformClick()
                   ' A command typed into the window is sent and its reply shown in MessageArea,
                   ' here the same recording state the client saw.
                   Assert.Equal("0 Recording", center.MessageArea.Text)
                   center.CheetahStartStop.PerformClick()
                   ' Clicking Stop returns the button to ACQ, leaving acquisition off for the next
                   ' test.
                   Assert.Equal("ACQ", center.CheetahStartStop.Text)
                   center.Close()
               End Sub)
        ' No message may contain "rror", which matches both "Error" and "error".
        Assert.DoesNotContain("rror", Ui.TakeMessages())
    End Sub

    <Fact>
    Public Sub InteractionWindowChecksSyncsAndTakesANewSpikeWindowName()
        Dim client = Connect().mNetComClient
        Dim window As CheetahInteractionWindow = Ui.Run(Function() Global.LabBook.My.MyProject.Forms.CheetahInteractionWindow)
        Dim reply As String = ""
        client.SendCommand("-StartRecording", reply)
        ' The new spike window name is given before the rename item that asks for it is clicked.
        Ui.AnswerInput("Spikes TT2")
        Ui.Run(Sub()
                   Assert.True(window.Visible)
                   ' Integer division by 60000 ms shows the check timer interval is ten minutes to
                   ' the whole minute.
                   Assert.Equal(10, window.CheetahCheckTimer.Interval \ 60000)
                   Assert.Equal("Ini File: ...share/LabBook\CheetahInteraction.ini", window.CIIniFileName.Text)
                   window.ChangeSpikeWindowNameToolStripMenuItem.PerformClick()
                   window.CISync.Checked = True
                   ' The interval is cut to 200 ms so a sync check runs during Ui.Pump(500); it
                   ' goes back to ten minutes before the reload.
                   window.CheetahCheckTimer.Interval = 200
               End Sub)
        Ui.Pump(500)
        Assert.Matches("^\d+$", Ui.Run(Function() window.CheetahTime.Text))
        ' With CISync on, a check posted an event starting with "LBSync: " to the server.
        Assert.Contains(client.PostedEvents, Function(e) e.StartsWith("LBSync: "))
        Ui.TakeMessages()
        Ui.Run(Sub()
                   window.CheetahCheckTimer.Interval = 600000
                   window.ReloadInitializationFileToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Contains("CheetahInteraction.ini was reloaded", Ui.TakeMessages())
        ' An ini file with no Enable line leaves the window open.
        Dim ini As String = IO.Path.Combine(Ui.Profile, "CheetahInteraction.ini")
        Dim shipped As String = IO.File.ReadAllText(ini)
        ' Every line starting "Enable," is stripped from the shipped ini, and the Finally block
        ' writes the shipped text back even if the window check fails, so later tests read the
        ' original file.
        IO.File.WriteAllText(ini, Text.RegularExpressions.Regex.Replace(shipped, "(?m)^Enable,.*\n", ""))
        Try
            Ui.Run(Sub()
                       window.Close()
                       Global.LabBook.My.MyProject.Forms.CheetahInteractionWindow.Show()
                       Assert.True(Global.LabBook.My.MyProject.Forms.CheetahInteractionWindow.Visible)
                   End Sub)
        Finally
            IO.File.WriteAllText(ini, shipped)
        End Try
        client.SendCommand("-StopAcquisition", reply)
    End Sub

    <Fact>
    Public Sub SequencerRunsAMixedSequenceAndRefusesARecordWithoutItsColumns()
        Dim main As RecordingSession = Ui.Main()
        Dim client = Connect().mNetComClient
        Dim reply As String = ""
        client.SendCommand("-StopAcquisition", reply)
        Dim file As String = IO.Path.Combine(Ui.Profile, "sequence.txt")
        ' The sequence mixes two record forms: one with a leading type column C and four fields
        ' ending in the event text "Seq start", and one without a type column whose event field is
        ' empty.
        IO.File.WriteAllText(file, "Seq1.1,1,Mixed" & vbLf & "C,50,-StartAcquisition,Seq start" & vbLf & "100,-GetDASState," & vbLf)
        Ui.FileAnswers.Enqueue(file)
        Dim seq As LBSequencer = Ui.Run(Function()
                                            ' Its menu item is disabled in the designer, so the window is opened as that item opens it.
                                            Dim s As LBSequencer = Global.LabBook.My.MyProject.Forms.LBSequencer
                                            s.Show()
                                            s.LoadSeq.PerformClick()
                                            s.StartSeq.PerformClick()
                                            Return s
                                        End Function)
        Ui.Pump(1000)
        Assert.Contains("** Sequence has ended **", Ui.TakeMessages())
        Assert.Contains("Seq start", client.PostedEvents)
        ' The second command's reply reads acquiring, which shows the first record's
        ' -StartAcquisition ran before it.
        Assert.Contains("-GetDASState ...: 0 Acquiring", Ui.Run(Function() seq.CResponses.Text))
        ' With a type column, three fields leave the record without its event column.
        IO.File.WriteAllText(file, "Seq1.1,1,Mixed" & vbLf & "C,100,-GetDASState" & vbLf)
        Ui.FileAnswers.Enqueue(file)
        Ui.Run(Sub() seq.LoadSeq.PerformClick())
        ' The broken file is reported with the read error message.
        Assert.Contains("Error in opening or reading the sequence file", Ui.TakeMessages())
        Ui.Run(Sub() seq.Close())
        client.SendCommand("-StopAcquisition", reply)
    End Sub

    <Fact>
    Public Sub TimerActionsDataFolderAndPageTimeStampsReachTheServer()
        Dim main As RecordingSession = Ui.Main()
        Dim client = Connect().mNetComClient
        Dim reply As String = ""
        Dim lab As LabTimers = Ui.Run(Function()
                                          Dim f As LabTimers = Global.LabBook.My.MyProject.Forms.LabTimers
                                          f.Show()
                                          Return f
                                      End Function)
        Dim input As TimerInput = Ui.Run(Function()
                                             ' The timer label's OnClick is raised directly, which
                                             ' opens the settings window for timer 2.
                                             Ui.Raise(lab.LabTimerLbl(2), "OnClick", EventArgs.Empty)
                                             Return Global.LabBook.My.MyProject.Forms.TimerInput
                                         End Function)
        Ui.Run(Sub()
                   lab.LabTimerComment(2).Text = "Drug on"
                   input.Secs.Value = 1
                   ' Items are found by their text, not their position in the list; two actions
                   ' are chosen, sending an event and starting recording.
                   input.ActionList.SetSelected(input.ActionList.Items.IndexOf("Send as Cheetah Event"), True)
                   input.ActionList.SetSelected(input.ActionList.Items.IndexOf("Start Cheetah Recording"), True)
                   input.Setok.PerformClick()
                   lab.StartLabTimer(2).PerformClick()
               End Sub)
        Ui.Pump(1600)
        ' The posted event ends with "_->_" and the comment, whose space has become an underscore.
        Assert.Contains(client.PostedEvents, Function(e) e.EndsWith("_->_Drug_on"))
        client.SendCommand("-GetDASState", reply)
        Assert.Equal("0 Recording", reply)
        client.SendCommand("-StopAcquisition", reply)
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   main.GetCheetahDataFolderToolStripMenuItem.PerformClick()
               End Sub)
        client.SendCommand("-GetDataDirectory", reply)
        ' Replies above start with "0 ", so Substring(2) drops those two characters and leaves the
        ' folder path the page must show.
        Assert.Contains("Current Cheetah Data Folder -> " & reply.Substring(2), Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   ' Pointing the displayed record one past the last means the page committed
                   ' below becomes a new record, and SessionRecords(NBRecords) must carry a
                   ' nonzero time stamp.
                   DataMngmnt.CurrRecordDisplayed = DataMngmnt.NBRecords + 1
                   main.ClearRecord()
                   main.SessionNote.Text = "A page while recording"
                   main.CommitNote()
               End Sub)
        Assert.True(DataMngmnt.SessionRecords(DataMngmnt.NBRecords).tstamp > 0)
        Dim was As Integer = Ui.Run(Function()
                                        ' The ExternalTimer interval is saved, cut to 200 so the
                                        ' stamp label refills within Ui.Pump(500), and restored
                                        ' afterwards so main keeps its usual timing for later
                                        ' tests.
                                        Dim interval As Integer = main.ExternalTimer.Interval
                                        main.TimeStampLbl.Text = ""
                                        main.ExternalTimer.Interval = 200
                                        Return interval
                                    End Function)
        Ui.Pump(500)
        Assert.Matches("^\d+$", Ui.Run(Function() main.TimeStampLbl.Text))
        Ui.Run(Sub() main.ExternalTimer.Interval = was)
    End Sub
End Class
