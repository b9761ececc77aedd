Imports LabBook

''' <summary>
''' Tests for the lab timer window. Timers returns the program's default LabTimers form, shown on
''' the UI thread, so both tests use the same instance, and Ui.Pump lets its ticks run between
''' clicks.
''' </summary>
<Collection("UI")>
Public Class TimerTests
    Private Shared Function Timers() As LabTimers
        Return Ui.Run(Function()
                          Dim f As LabTimers = Global.LabBook.My.MyProject.Forms.LabTimers
                          f.Show()
                          Return f
                      End Function)
    End Function

    <Fact>
    Public Sub StopwatchRunsStopsRecordsAndResets()
        Dim main As RecordingSession = Ui.Main()
        Dim lab As LabTimers = Timers()
        Ui.Run(Sub()
                   ' The note is emptied so the recorded line is the only text matched below.
                   main.SessionNote.Text = ""
                   lab.LabTimerComment(0).Text = "Baseline"
                   lab.StartLabTimer(0).PerformClick()
               End Sub)
        Ui.Pump(1300)
        Ui.Run(Sub()
                   ' The first SRLabTimer click stops the running stopwatch; a later click resets
                   ' it.
                   lab.SRLabTimer(0).PerformClick()
                   lab.LabTimerRec(0).PerformClick()
               End Sub)
        ' The start is taken to the whole second, so 1.3 s read 1 or 2 s.
        Dim stopped As String = Ui.Run(Function() lab.LabTimerLbl(0).Text)
        Assert.Matches("^0:0:[12]$", stopped)
        ' The recorded line repeats the stopped readout after Timer1 and ends with the comment.
        Assert.Matches("\[[^\]]+\] Timer1:\(" & stopped & "\) -> Baseline", Ui.Run(Function() main.SessionNote.Text))
        Ui.Pump(600)
        ' After the stop, 600 ms more of ticks must leave the readout unchanged.
        Assert.Equal(stopped, Ui.Run(Function() lab.LabTimerLbl(0).Text))
        Ui.Run(Sub() lab.SRLabTimer(0).PerformClick())
        Assert.Equal("0:0:0", Ui.Run(Function() lab.LabTimerLbl(0).Text))
        Assert.Equal("", Ui.Run(Function() lab.LabTimerComment(0).Text))
        ' Each readout's text fits its label: Mono's Label draws nothing of a text taller than its box.
        Ui.Run(Sub()
                   ' Readouts 0 to 2 are checked: the one just reset and the two idle ones.
                   For i As Short = 0 To 2
                       Dim needed As Size = TextRenderer.MeasureText(lab.LabTimerLbl(i).Text, lab.LabTimerLbl(i).Font)
                       Assert.True(needed.Height <= lab.LabTimerLbl(i).ClientSize.Height AndAlso needed.Width <= lab.LabTimerLbl(i).ClientSize.Width, needed.ToString() & " in " & lab.LabTimerLbl(i).ClientSize.ToString())
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub CountdownSetByClickingTheTimeRunsItsActionsWhenAUserButtonStartsIt()
        Dim main As RecordingSession = Ui.Main()
        Dim lab As LabTimers = Timers()
        ' Builds a dialog action for an ItemPicker. The item number is 1-based, so pick(3) selects
        ' list index 2, then clicks OK.
        Dim pick As Func(Of Integer, Action(Of Form)) = Function(item) Sub(f)
                                                                            Dim picker As ItemPicker = CType(f, ItemPicker)
                                                                            picker.ItemList.SelectedIndex = item - 1
                                                                            picker.OK_Button.PerformClick()
                                                                        End Sub
        ' The first picker that opens takes item 1 and the second takes item 3. The action text
        ' below shows these as Play Sound 1 and User Button 3.
        Ui.DialogActions.Enqueue(pick(1))
        Ui.DialogActions.Enqueue(pick(3))
        Dim input As TimerInput = Ui.Run(Function()
                                             Ui.Raise(lab.LabTimerLbl(1), "OnClick", EventArgs.Empty)
                                             Return Global.LabBook.My.MyProject.Forms.TimerInput
                                         End Function)
        Ui.Run(Sub()
                   Assert.True(input.Visible)
                   ' A 1-second countdown, shown as 0:0:1 once set.
                   input.Secs.Value = 1
                   input.CheckPopUp.Checked = True
                   input.ActionList.SetSelected(input.ActionList.Items.IndexOf("Include in LabBook"), True)
                   input.ActionList.SetSelected(input.ActionList.Items.IndexOf("Play Sound"), True)
                   input.ActionList.SetSelected(input.ActionList.Items.IndexOf("Trigger with User Button"), True)
                   input.Setok.PerformClick()
               End Sub)
        Assert.Equal("Actions: Include in LabBook, Trigger with User Button 3, Play Sound 1, PopUp", Ui.Run(Function() lab.TimerAction(1).Text))
        Assert.Equal("0:0:1", Ui.Run(Function() lab.LabTimerLbl(1).Text))
        ' With a user-button trigger, the countdown waits with its timer disabled until the button
        ' is pressed.
        Assert.False(Ui.Run(Function() lab.LabTimer(1).Enabled))
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   ' User(2), the third button, is User Button 3. Its click logs Reward given and
                   ' must start the countdown.
                   main.User(2).PerformClick()
                   Assert.True(lab.LabTimer(1).Enabled)
               End Sub)
        ' 1600 ms covers the 1-second countdown plus the tick that ends it. The note must then
        ' hold the reward line followed by a timed Timer 2 line, which is timer index 1.
        Ui.Pump(1600)
        Assert.Matches("-> Reward given[\s\S]*\d+:\d+:[\d.]+\s+-> Timer 2", Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   Dim popUp As TimerPopUp = Global.LabBook.My.MyProject.Forms.TimerPopUp
                   Assert.True(popUp.Visible)
                   Assert.Matches("\d+:\d+:", popUp.TimerStatus(1).Text)
                   popUp.Close()
                   ' The user button's countdown starts again, as the action asks.
                   Assert.True(DataMngmnt.Timer(1).CountDown)
                   lab.SRLabTimer(1).PerformClick()
                   lab.SRLabTimer(1).PerformClick()
               End Sub)
        ' After the two clicks, button 3's Timer field must read -1. Note that control User(2)
        ' pairs with UserBtn(3).
        Assert.Equal(-1, DataMngmnt.UserBtn(3).Timer)
    End Sub
End Class
