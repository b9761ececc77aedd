Imports LabBook

<Collection("UI")>
Public Class InstrumentTests
    ''' <summary>
    ''' All these test classes share the "UI" collection, so xUnit runs them one after another
    ''' rather than in parallel. They all drive the one main form and the shared DataMngmnt state.
    ''' </summary>
    <Fact>
    Public Sub TrackerConnectsTakesEventsAndIsDroppedWhenItStops()
        ' Connecting the tracker alone should set TrackerOn. A user button click should pass its
        ' event and a commit flag to the tracker panel. When the panel stops running, the program
        ' should notice on its own, drop the connection and report it.
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub() main.TrackerAloneToolStripMenuItem.PerformClick())
        ' The messages the program raised are passed as the assertion text, so a failed connect
        ' shows why.
        Assert.True(DataMngmnt.TrackerOn, Ui.TakeMessages())
        ' User button 2 carries the "Reward given" event, the same label the sound player test
        ' sees as the third entry of its button list.
        Ui.Run(Sub() main.User(2).PerformClick())
        Assert.Equal("Reward given", DataMngmnt.TrackVi.GetControlValue("Event to record:"))
        ' The event text is sent together with Commit? set to 1, which asks the tracker to record
        ' it.
        Assert.Equal(1, DataMngmnt.TrackVi.GetControlValue("Commit?"))
        ' Pumping messages for 5.5 s gives the program's timers time to fire; by then the
        ' time-stamp label holds only digits.
        Ui.Pump(5500)
        Assert.Matches("^\d+$", Ui.Run(Function() main.TimeStampLbl.Text))
        ' Earlier messages are thrown away so the later check sees only what the stop produces.
        Ui.TakeMessages()
        ' ExecState 0 makes the tracker panel look stopped; the next timed check must then turn
        ' TrackerOn off and raise the communication message.
        DataMngmnt.TrackVi.SetControlValue("ExecState", 0)
        Ui.Pump(5500)
        Assert.False(DataMngmnt.TrackerOn)
        Assert.Contains("Problem communicating with Tracker", Ui.TakeMessages())
        ' Connecting the tracker alone also opens the interaction window, and it is closed here on
        ' the UI thread.
        Ui.Run(Sub() Global.LabBook.My.MyProject.Forms.TrackerInteractionWindow.Close())
    End Sub
End Class

<Collection("UI")>
Public Class TrackerInteractionTests
    <Fact>
    Public Sub InteractionWindowCopiesInfoPlotsPositionsAndSyncs()
        ' The interaction window should copy file and tracker details into the note and plot the
        ' live position. It should send a sync event while the tracker saves, step the camera
        ' settings for the dark room and leave on disconnect.
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub() main.TrackerAloneToolStripMenuItem.PerformClick())
        Dim window As TrackerInteractionWindow = Ui.Run(Function() Global.LabBook.My.MyProject.Forms.TrackerInteractionWindow)
        Ui.TakeMessages()
        Ui.Run(Sub()
                   Assert.True(window.Visible)
                   ' The note is emptied so the two copy buttons are the only source of the text
                   ' checked next.
                   main.SessionNote.Text = ""
                   window.CopyFileInfos.PerformClick()
                   window.ZtrackerInfos.PerformClick()
                   window.PlotTrack.Checked = True
               End Sub)
        Dim page As String = Ui.Run(Function() main.SessionNote.Text)
        Assert.Contains("Track Data: Track.txt", page)
        Assert.Contains("Resolution: 640x480", page)
        ' The pause lets the plot update; Px then reads 320, the middle of the 640-wide resolution
        ' copied above.
        Ui.Pump(1200)
        Assert.Equal("320", Ui.Run(Function() window.Px.Text))
        Ui.Run(Sub()
                   Dim plot As Bitmap = CType(window.QuickView.Image, Bitmap)
                   Dim dot As Integer = 0
                   ' Non-white pixels are counted in a 21 by 21 square around the image centre.
                   ' For a 200 by 150 image that is x 90 to 110 and y 65 to 85. More than 10 means
                   ' a dot was drawn where position 320 of 640 falls.
                   For x As Integer = CInt(plot.Width / 2) - 10 To CInt(plot.Width / 2) + 10
                       For y As Integer = CInt(plot.Height / 2) - 10 To CInt(plot.Height / 2) + 10
                           If plot.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then dot += 1
                       Next
                   Next
                   Assert.True(dot > 10, CStr(dot))
                   window.PlotTrack.Checked = False
                   ' With the tracker saving and connected, the connection-check timer is cut to
                   ' 200 ms so it fires during the 500 ms pump and sends the "LBSync:" event.
                   DataMngmnt.TrackVi.SetControlValue("Save ?", 1)
                   DataMngmnt.TrackVi.SetControlValue("Connected?", 1)
                   window.TrackConnectionCheckTimer.Interval = 200
               End Sub)
        Ui.Pump(500)
        ' The timer is pushed out to 600000 ms right away so it does not fire again for the rest
        ' of the test.
        Ui.Run(Sub() window.TrackConnectionCheckTimer.Interval = 600000)
        Assert.StartsWith("LBSync:", CStr(DataMngmnt.TrackVi.GetControlValue("Event to record:")))
        Assert.Equal("", Ui.TakeMessages())
        Ui.Run(Sub() window.DarkRoom.Checked = True)
        ' Gain, brightness, then shutter are chosen in turn; kernel32's Sleep between the steps
        ' can't be had here and stops each at the code's own message.
        Assert.Equal(3, DataMngmnt.TrackVi.GetControlValue("Attribute Name"))
        Dim messages As String = Ui.TakeMessages()
        Assert.True(messages.Contains("Shutter::Value --> 500") AndAlso messages.Contains("kernel32"), messages)
        ' The disconnect menu item must clear TrackerOn. The panel's flags are then put back to 0
        ' so later tests start from a disconnected, non-saving tracker.
        Ui.Run(Sub() main.DisconnectFromTrackerToolStripMenuItem.PerformClick())
        Assert.False(DataMngmnt.TrackerOn)
        DataMngmnt.TrackVi.SetControlValue("Connected?", 0)
        DataMngmnt.TrackVi.SetControlValue("Save ?", 0)
    End Sub

    <Fact>
    Public Sub EachTrackerKindConnectsAndDisconnects()
        ' Each of the three tracker kinds is connected, sent one event and disconnected in turn,
        ' and none of them may raise a message.
        Dim main As RecordingSession = Ui.Main()
        Ui.TakeMessages()
        For Each item As ToolStripMenuItem In {main.LickAndRunToolStripMenuItem, main.TandSToolStripMenuItem, main.ImageServerToolStripMenuItem}
            Ui.Run(Sub() item.PerformClick())
            Assert.True(DataMngmnt.TrackerOn, item.Text)
            Assert.Equal("", Ui.TakeMessages())
            Ui.Run(Sub()
                       ' The event field is blanked first, so "Session start" afterwards can only
                       ' have come from this click of user button 0.
                       DataMngmnt.TrackVi.SetControlValue("Event to record:", "")
                       main.User(0).PerformClick()
                   End Sub)
            Assert.Equal("Session start", DataMngmnt.TrackVi.GetControlValue("Event to record:"))
            Ui.Run(Sub() main.DisconnectFromTrackerToolStripMenuItem.PerformClick())
            Assert.False(DataMngmnt.TrackerOn)
        Next
        ' An image server that is already connected elsewhere refuses, and a tracker then gets its window.
        Dim imageServer As Object = DataMngmnt.TrackVi
        ' Connected? is set to 1 so the image server looks taken elsewhere. It is reset before the
        ' assertions, so a failing check cannot leave the panel in that state.
        imageServer.SetControlValue("Connected?", 1)
        Ui.Run(Sub() main.ImageServerToolStripMenuItem.PerformClick())
        imageServer.SetControlValue("Connected?", 0)
        Assert.Contains("already connected to Cheetah", Ui.TakeMessages())
        Assert.False(DataMngmnt.ImageServerOn)
        Ui.Run(Sub()
                   main.TrackerAloneToolStripMenuItem.PerformClick()
                   Assert.True(Global.LabBook.My.MyProject.Forms.TrackerInteractionWindow.Visible)
                   main.DisconnectFromTrackerToolStripMenuItem.PerformClick()
               End Sub)
    End Sub
End Class

<Collection("UI")>
Public Class DeviceTests
    ' The recorder's panel is declared with an interop interface that only the program can name.
    Private Shared Function Recorder() As Object
        ' VRvi is a Shared field, so it is read with Nothing as the instance. The Object result
        ' makes every later call on it late-bound.
        Return GetType(DataMngmnt).GetField("VRvi").GetValue(Nothing)
    End Function

    <Fact>
    Public Sub EmpathyBoxAndVideoRecordConnectTakeEventsAndDisconnect()
        ' The Empathy box and a single-camera video recorder are connected together. Events should
        ' reach the recorder only once its Save? flag is set, and both devices should report
        ' disconnected at the end.
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub()
                   main.ConnectToEmpathyBoxToolStripMenuItem.PerformClick()
                   main.SingleCameraToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(DataMngmnt.EmpathyOn, Ui.TakeMessages())
        Assert.True(DataMngmnt.VideoRecordOn)
        Assert.Equal(1, DataMngmnt.EPvi.GetControlValue("Connected?"))
        ' Events reach the recorder only while it saves.
        Ui.Run(Sub() main.User(0).PerformClick())
        Assert.Equal("", Recorder().GetControlValue("Comment"))
        ' Setting Save? turns on the recorder's saving, so the next button's event is written as
        ' its comment with Commit 1.
        Recorder().SetControlValue("Save?", True)
        Ui.Run(Sub() main.User(1).PerformClick())
        Assert.Equal("Session end", Recorder().GetControlValue("Comment"))
        Assert.Equal(1, Recorder().GetControlValue("Commit"))
        ' Clicking the Empathy connect item a second time disconnects it; both panels must then
        ' show Connected? as 0.
        Ui.Run(Sub()
                   main.DisconnectFromVideoRecordToolStripMenuItem.PerformClick()
                   main.ConnectToEmpathyBoxToolStripMenuItem.PerformClick()
               End Sub)
        Assert.False(DataMngmnt.EmpathyOn)
        Assert.False(DataMngmnt.VideoRecordOn)
        Assert.Equal(0, DataMngmnt.EPvi.GetControlValue("Connected?"))
        Assert.Equal(0, Recorder().GetControlValue("Connected?"))
    End Sub

    <Fact>
    Public Sub SoundPlayerPairsAButtonWithAnActionAndCopiesItsFiles()
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub() main.ConnectToSoundPlayerToolStripMenuItem.PerformClick())
        Assert.True(DataMngmnt.SoundPlayerOn, Ui.TakeMessages())
        Dim window As SoundPlayerInteractionWindow = Ui.Run(Function() Global.LabBook.My.MyProject.Forms.SoundPlayerInteractionWindow)
        ' SpecFile is set on the panel because copying file infos reads it from there.
        DataMngmnt.SndPvi.SetControlValue("SpecFile", "tones.txt")
        Ui.Run(Sub()
                   ' Pairing the third button with TriggeredON lists it as "*Reward given ->
                   ' TriggeredON" in the pairs box.
                   window.ButtonList.SelectedIndex = 2
                   window.ActionList.SelectedItem = "TriggeredON"
                   window.SetPairing.PerformClick()
                   Assert.Equal("*Reward given -> TriggeredON" & Environment.NewLine, window.CurrentPairs.Text)
                   main.SessionNote.Text = ""
                   window.SndPCopyFileInfos.PerformClick()
                   Assert.Contains("SoundSpecs File: tones.txt", main.SessionNote.Text)
               End Sub)
        ' The button sends its action: the mode is set, then kernel32's Sleep can't be had here.
        Dim failure As Exception = Record.Exception(Sub() Ui.Run(Sub() main.User(2).PerformClick()))
        Assert.Equal(1, DataMngmnt.SndPvi.GetControlValue("Mode"))
        Assert.Contains("kernel32", failure.Message)
        Ui.Run(Sub()
                   ' UserBtn(3)'s action is emptied so a later click of that button has no sound
                   ' action to send. Clicking the connect item again leaves SoundPlayerOn off.
                   DataMngmnt.UserBtn(3).Action = ""
                   main.ConnectToSoundPlayerToolStripMenuItem.PerformClick()
               End Sub)
        Assert.False(DataMngmnt.SoundPlayerOn)
        Ui.TakeMessages()
    End Sub
End Class
