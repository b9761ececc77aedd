' Drives a panel of five lab counters, each with its own label, plus, minus, reset and record
' button and a shortcut text box, all reached by the same index 0 to 4. Every change updates three
' things together: the label, DataMngmnt.CounterVal, and an entry added to
' DataMngmnt.CounterString that is stamped with RecordingSession.GetTime. Shortcut keys are read
' only through the plus buttons' KeyDown event, so handlers that move focus send it back to a plus
' button. The record button copies a counter's value or its history into
' RecordingSession.SessionNote, and the menu items wipe a counter's history entirely.
Partial Public Class LabCounters

    ''' <summary>
    ''' Index of the counter last raised by a shortcut key, or -1 when there is nothing to undo.
    ''' Button clicks never set it, so ESC/Backspace undo only key counts; minus and reset clear it.
    ''' </summary>
    Private LastCounterIndx As Int16

    Private Sub LabCounters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set back counters to their default value
        Dim i As Integer = 0

        ' A counter with no logged history is zeroed, while one with history keeps the value
        ' DataMngmnt still holds, so reopening the form does not lose counts.
        Do
            'Set single counter back to their default value
            If DataMngmnt.CounterString(i) = "" Then
                LabCounterLbl(i).Text = 0
                DataMngmnt.CounterVal(i) = 0
            Else
                LabCounterLbl(i).Text = DataMngmnt.CounterVal(i)
            End If
            LastCounterIndx = -1  'No last counter press yet

            i = i + 1
        Loop Until i > 4

    End Sub

    Private Sub User_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles LabCounterPlus.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim i As Short
        Dim CurrentCount As Integer

        'If ESC (27) or Backspace (8) is pressed reset to current minus 1 step
        If (KeyCode = 27 Or KeyCode = 8) And LastCounterIndx > -1 Then
            ' Undo steps back exactly one: if a key raised counter 2 from 4 to 5, ESC sets it back
            ' to 4 and appends "- 4 [time], ". Clearing the index afterwards stops a second ESC
            ' from undoing again.
            CurrentCount = DataMngmnt.CounterVal(LastCounterIndx) - 1
            LabCounterLbl(LastCounterIndx).Text = CurrentCount
            DataMngmnt.CounterVal(LastCounterIndx) = CurrentCount
            DataMngmnt.CounterString(LastCounterIndx) = DataMngmnt.CounterString(LastCounterIndx) & "- " & CurrentCount & " [" & RecordingSession.GetTime(True) & "], "
            LastCounterIndx = -1  'No last counter press yet
        Else
            ' Check if the key is the labcounter key, otherwise return
            For i = 0 To 4
                ' Empty shortcut boxes are skipped, so Substring(0, 1) never runs on an empty
                ' string, and only the first character of a box is used.
                If LabCounterShrtCt(i).Text.Length > 0 Then
                    ' Letter key codes are upper-case, so both sides are lowered; a shortcut typed
                    ' as "A" or "a" counts on the A key. The loop does not stop at a match, so two
                    ' boxes with the same letter both count, and the higher index becomes the undo
                    ' target.
                    If LCase(Chr(KeyCode)) = LCase(LabCounterShrtCt(i).Text.Substring(0, 1)) Then
                        CurrentCount = DataMngmnt.CounterVal(i) + 1
                        LabCounterLbl(i).Text = CurrentCount
                        DataMngmnt.CounterVal(i) = CurrentCount
                        ' Each entry records the new value, for example "+ 3 [time], ", so the
                        ' history reads as a running tally.
                        DataMngmnt.CounterString(i) = DataMngmnt.CounterString(i) & "+ " & CurrentCount & " [" & RecordingSession.GetTime(True) & "], "
                        LastCounterIndx = i
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub LabCounterPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabCounterPlus.Click
        ' GetIndex turns the clicked button into its slot number, which then addresses the
        ' matching label and the DataMngmnt arrays. Because a click leaves LastCounterIndx as it
        ' was, an ESC after a click takes one off the total that already includes the click.
        Dim index As Short = LabCounterPlus.GetIndex(CType(sender, Button))
        Dim CurrentCount As Integer
        CurrentCount = DataMngmnt.CounterVal(index) + 1
        LabCounterLbl(index).Text = CurrentCount
        DataMngmnt.CounterVal(index) = CurrentCount
        DataMngmnt.CounterString(index) = DataMngmnt.CounterString(index) & "+ " & CurrentCount & " [" & RecordingSession.GetTime(True) & "], "
    End Sub

    Private Sub LabCounterMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabCounterMinus.Click
        Dim index As Short = LabCounterMinus.GetIndex(CType(sender, Button))
        Dim CurrentCount As Integer = DataMngmnt.CounterVal(index)
        ' Minus stops at zero: at 0 the click changes nothing and logs nothing.
        If CurrentCount > 0 Then
            CurrentCount = DataMngmnt.CounterVal(index) - 1
            LabCounterLbl(index).Text = CurrentCount
            DataMngmnt.CounterVal(index) = CurrentCount
            DataMngmnt.CounterString(index) = DataMngmnt.CounterString(index) & "- " & CurrentCount & " [" & RecordingSession.GetTime(True) & "], "
            LastCounterIndx = -1 ' the count changed, so ESC has no key count to undo
            ' Focus goes back to the plus button because only its KeyDown listens for shortcuts;
            ' if focus stayed on the minus button, shortcut keys would stop counting.
            LabCounterPlus(index).Focus()
        End If
    End Sub

    Private Sub LabCounterReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabCounterReset.Click
        Dim index As Short = LabCounterReset.GetIndex(CType(sender, Button))
        Dim response As MsgBoxResult
        ' DefaultButton2 makes No the default, so a stray Enter does not reset the counter. index
        ' + 1 shows the counters numbered 1 to 5.
        response = MsgBox("Do you really want to reset counter " & index + 1 & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Reset !!!")
        If response = MsgBoxResult.Yes Then
            LabCounterLbl(index).Text = "0"
            DataMngmnt.CounterVal(index) = 0
            ' Unlike the menu history reset, this keeps the log and adds a RESET 0 marker, so the
            ' record-all output still shows the earlier counts.
            DataMngmnt.CounterString(index) = DataMngmnt.CounterString(index) & "RESET 0 [" & RecordingSession.GetTime(True) & "], "
            LastCounterIndx = -1
            LabCounterPlus(index).Focus()
        End If
    End Sub

    Private Sub LabCounterLBRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabCounterLBRec.Click
        Dim index As Short = LabCounterLBRec.GetIndex(CType(sender, Button))
        Dim CountLine As String = "Counter " & index + 1 & " (" & LabCounterShrtCt(index).Text & "): "
        ' With record-all checked, the whole history follows the current count; otherwise only the
        ' value and a fresh timestamp are written, for example "Counter 1 (a): 7 [time] ".
        If LabCounterRecAll(index).Checked Then
            CountLine = CountLine & "(Count= " & DataMngmnt.CounterVal(index) & ") " & DataMngmnt.CounterString(index)
        Else
            CountLine = CountLine & DataMngmnt.CounterVal(index) & " [" & RecordingSession.GetTime(True) & "] "
        End If
        RecordingSession.SessionNote.AppendText(Environment.NewLine() & CountLine)
        ' Moving the caret to the end before ScrollToCaret keeps the newly added line in view.
        RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
        RecordingSession.SessionNote.ScrollToCaret()
    End Sub

    Private Sub ResetCounter1HstoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCounter1HstoryToolStripMenuItem.Click
        Dim response As MsgBoxResult
        response = MsgBox("Do you really want to reset counter 1?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Reset History!!!")
        If response = MsgBoxResult.Yes Then
            ' Clearing CounterString as well as the value leaves the counter as if it had never
            ' been used, so the next Load zeroes it too.
            LabCounterLbl(0).Text = "0"
            DataMngmnt.CounterVal(0) = 0
            DataMngmnt.CounterString(0) = ""
        End If
    End Sub
    ''' <summary>
    ''' Same as the counter 1 handler, applied to index 1; the three handlers below cover indices 2
    ''' to 4.
    ''' </summary>
    Private Sub ResetCounter2HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCounter2HistoryToolStripMenuItem.Click
        Dim response As MsgBoxResult
        response = MsgBox("Do you really want to reset counter 2?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Reset History!!!")
        If response = MsgBoxResult.Yes Then
            LabCounterLbl(1).Text = "0"
            DataMngmnt.CounterVal(1) = 0
            DataMngmnt.CounterString(1) = ""
        End If
    End Sub

    Private Sub ResetCounter3HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCounter3HistoryToolStripMenuItem.Click
        Dim response As MsgBoxResult
        response = MsgBox("Do you really want to reset counter 3?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Reset History!!!")
        If response = MsgBoxResult.Yes Then
            LabCounterLbl(2).Text = "0"
            DataMngmnt.CounterVal(2) = 0
            DataMngmnt.CounterString(2) = ""
        End If
    End Sub

    Private Sub ResetCounter4HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCounter4HistoryToolStripMenuItem.Click
        Dim response As MsgBoxResult
        response = MsgBox("Do you really want to reset counter 4?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Reset History!!!")
        If response = MsgBoxResult.Yes Then
            LabCounterLbl(3).Text = "0"
            DataMngmnt.CounterVal(3) = 0
            DataMngmnt.CounterString(3) = ""
        End If
    End Sub

    Private Sub ResetCounter5HistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCounter5HistoryToolStripMenuItem.Click
        Dim response As MsgBoxResult
        response = MsgBox("Do you really want to reset counter 5?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Reset History!!!")
        If response = MsgBoxResult.Yes Then
            LabCounterLbl(4).Text = "0"
            DataMngmnt.CounterVal(4) = 0
            DataMngmnt.CounterString(4) = ""
        End If
    End Sub

End Class
