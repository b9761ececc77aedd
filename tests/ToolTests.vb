Imports LabBook

''' <summary>
''' Tests for the tools reached from the main window. Each tool writes into SessionNote, so the
''' tests empty the note first and match new lines with patterns that skip the time stamps.
''' </summary>
<Collection("UI")>
Public Class ToolTests
    <Fact>
    Public Sub CalculatorComputesAndCopiesToThePage()
        Dim main As RecordingSession = Ui.Main()
        Dim calc As Calculator = Ui.Run(Function()
                                            main.CalculatorToolStripMenuItem.PerformClick()
                                            Return Global.LabBook.My.MyProject.Forms.Calculator
                                        End Function)
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   calc.Expression.Text = "PI*Sqrt(16)"
                   calc.CopyToLab.Checked = True
                   calc.Compute.PerformClick()
               End Sub)
        ' PI*Sqrt(16) is π×4 ≈ 12.5663706; with precision 5, both sides round to 12.56637. CDbl
        ' parses the result text with the current culture.
        Assert.Equal(12.5663708, CDbl(Ui.Run(Function() calc.Result.Text)), 5)
        Assert.Contains("12.566", Ui.Run(Function() main.SessionNote.Text))
        ' Earlier messages are cleared so that the error below is the only one taken.
        Ui.TakeMessages()
        Ui.Run(Sub()
                   calc.Expression.Text = "2 +* 3"
                   calc.Compute.PerformClick()
               End Sub)
        ' A malformed expression is reported in a message box, which the Ui module answers and
        ' records.
        Assert.Contains("Invalid Expression: 2 +* 3", Ui.TakeMessages())
        Ui.Run(Sub() calc.Close())
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramInformation()
        Dim main As RecordingSession = Ui.Main()
        Dim about As AboutBox = Ui.Run(Function()
                                           main.AboutLabbookToolStripMenuItem.PerformClick()
                                           Return Global.LabBook.My.MyProject.Forms.AboutBox
                                       End Function)
        Ui.Run(Sub()
                   Assert.Equal("LabBook", about.LabelProductName.Text)
                   Assert.Equal("Version 1.0.0.0", about.LabelVersion.Text)
                   Assert.Contains("lab notebook", about.TextBoxDescription.Text)
                   about.OKButton.PerformClick()
                   Assert.False(about.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub UserButtonLogsItsEventByClickAndByKey()
        Dim main As RecordingSession = Ui.Main()
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   main.User(2).PerformClick()
               End Sub)
        Dim text As String = Ui.Run(Function() main.SessionNote.Text)
        Assert.Matches("\d+:\d+:\d+.* -> Reward given", text)
        Assert.True(Ui.Run(Function()
                               ' Selects the six letters of Reward to read their font. The caret
                               ' is then put at the end with nothing selected, so later appends
                               ' are not styled by this selection.
                               main.SessionNote.Select(main.SessionNote.Text.IndexOf("Reward given"), 6)
                               Dim bold As Boolean = main.SessionNote.SelectionFont.Bold
                               main.SessionNote.Select(main.SessionNote.TextLength, 0)
                               Return bold
                           End Function))
        ' The third user button asks for text; the queued action types the text and accepts it.
        Ui.AnswerInput("Animal asleep")
        Ui.Run(Sub() main.User(3).PerformClick())
        Assert.Contains("-> Animal asleep", Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   ' The key 2, raised on the first button, must log Session end, so user buttons
                   ' respond to number keys as well as clicks.
                   Ui.Raise(main.User(0), "OnKeyDown", New KeyEventArgs(Keys.D2))
               End Sub)
        Assert.Contains("-> Session end", Ui.Run(Function() main.SessionNote.Text))
    End Sub

    <Fact>
    Public Sub LabCounterCountsAndRecordsInThePage()
        Dim main As RecordingSession = Ui.Main()
        Dim counters As LabCounters = Ui.Run(Function()
                                                 Dim f As LabCounters = Global.LabBook.My.MyProject.Forms.LabCounters
                                                 f.Show()
                                                 Return f
                                             End Function)
        Ui.Run(Sub()
                   main.SessionNote.Text = ""
                   ' Plus, plus, minus, plus leaves 2.
                   counters.LabCounterPlus(1).PerformClick()
                   counters.LabCounterPlus(1).PerformClick()
                   counters.LabCounterMinus(1).PerformClick()
                   counters.LabCounterPlus(1).PerformClick()
                   Assert.Equal("2", counters.LabCounterLbl(1).Text)
                   counters.LabCounterLBRec(1).PerformClick()
               End Sub)
        ' Counter index 1 is recorded as Counter 2, followed by its shortcut in brackets.
        Assert.Matches("Counter 2 \(.*\): 2 \[", Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   counters.LabCounterReset(1).PerformClick()
                   Assert.Equal("0", counters.LabCounterLbl(1).Text)
                   ' The shortcut letter counts, Esc takes the last key count back.
                   counters.LabCounterShrtCt(1).Text = "b"
                   ' The key is raised on counter 0's button, yet counter 1 takes it, because its
                   ' shortcut letter is b. Two B presses and one Esc leave 1.
                   Ui.Raise(counters.LabCounterPlus(0), "OnKeyDown", New KeyEventArgs(Keys.B))
                   Ui.Raise(counters.LabCounterPlus(0), "OnKeyDown", New KeyEventArgs(Keys.B))
                   Ui.Raise(counters.LabCounterPlus(0), "OnKeyDown", New KeyEventArgs(Keys.Escape))
                   Assert.Equal("1", counters.LabCounterLbl(1).Text)
                   main.SessionNote.Text = ""
                   counters.LabCounterRecAll(1).Checked = True
                   counters.LabCounterLBRec(1).PerformClick()
               End Sub)
        ' With RecAll checked, the record holds the whole history: the earlier clicks, the reset,
        ' then the two key counts and Esc's minus one.
        Assert.Matches("Counter 2 \(b\): \(Count= 1\) \+ 1 .*\+ 2 .*RESET 0 .*\+ 1 .*\+ 2 .*- 1 ", Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   ' This clears both the count and the history string. RecAll is unchecked
                   ' afterwards so that later records use the short form.
                   counters.ResetCounter2HistoryToolStripMenuItem.PerformClick()
                   Assert.Equal("0", counters.LabCounterLbl(1).Text)
                   Assert.Equal("", DataMngmnt.CounterString(1))
                   counters.LabCounterRecAll(1).Checked = False
                   counters.Close()
               End Sub)
    End Sub
End Class
