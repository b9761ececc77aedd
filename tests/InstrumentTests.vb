Imports LabBook

<Collection("UI")>
Public Class InstrumentTests
    <Fact>
    Public Sub TrackerConnectsTakesEventsAndIsDroppedWhenItStops()
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub() main.TrackerAloneToolStripMenuItem.PerformClick())
        Assert.True(DataMngmnt.TrackerOn, Ui.TakeMessages())
        Ui.Run(Sub() main.User(2).PerformClick())
        Assert.Equal("Reward given", DataMngmnt.TrackVi.GetControlValue("Event to record:"))
        Assert.Equal(1, DataMngmnt.TrackVi.GetControlValue("Commit?"))
        Ui.Pump(5500)
        Assert.Matches("^\d+$", Ui.Run(Function() main.TimeStampLbl.Text))
        Ui.TakeMessages()
        DataMngmnt.TrackVi.SetControlValue("ExecState", 0)
        Ui.Pump(5500)
        Assert.False(DataMngmnt.TrackerOn)
        Assert.Contains("Problem communicating with Tracker", Ui.TakeMessages())
        Ui.Run(Sub() Global.LabBook.My.MyProject.Forms.TrackerInteractionWindow.Close())
    End Sub
End Class
