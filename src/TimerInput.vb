''' <summary>
''' Lets the user set up one lab countdown timer from a dialog whose caption carries the timer's
''' number. On load, the action list gets the base actions plus those for each enabled feature flag.
''' Choosing "Trigger with User Button" or "Play Sound" opens a picker and stores the chosen number
''' on the timer, and unselecting either action clears it back to -1. OK copies the time, alarm
''' options and actions into the shared Timer entry and updates the LabTimers display, or
''' reinitializes the timer when the time is zero.
''' </summary>
Public Class TimerInput

    Private AllowSelection As Boolean = True

    Public Sub OnInputLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Both handlers below compare these action texts literally, so renaming an item here
        ' breaks its matching.
        ActionList.Items.Add("Include in LabBook")

        ActionList.Items.Add("Trigger with User Button")
        ActionList.Items.Add("Play Sound")

        ' Optional actions appear only when their feature flag is on, so an item's position in the
        ' list changes with the flags.
        If CheetahOn Then
            ActionList.Items.Add("Send as Cheetah Event")
            ActionList.Items.Add("Send TTL pulse")
            ActionList.Items.Add("Start Sequencer")
            ActionList.Items.Add("Stop Sequencer")
            ActionList.Items.Add("Start Cheetah Recording")
            ActionList.Items.Add("Stop Cheetah Recording")
        End If
        If WebCamOn Then
            ActionList.Items.Add("Take Webcam Picture")
        End If
        If MicroOn Then
            ActionList.Items.Add("Start/Pause Audio Recording")
            ActionList.Items.Add("Save Audio Recording")
        End If

        If TrackerOn Then
            ActionList.Items.Add("Send to Tracker")
        End If

        If VideoRecordOn Then
            ActionList.Items.Add("Send to VideoRecord")
        End If

    End Sub

    Private Sub Setok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Setok.Click

        ' The caption from character 24 onward must be the timer's 1-based number; subtracting 1
        ' gives the array index, and a non-numeric tail makes CShort throw.
        Dim TimerIndex As Short = CShort(Me.Text.Substring(24)) - 1
        Dim ts As String
        Dim msg As String

        ' define the count down time for a given timer


        If (Hours.Value > 0) Or (Mins.Value > 0) Or (Secs.Value > 0) Then
            ' Builds an unpadded h:m:s string; for example, 1 hour, 5 minutes and 0 seconds gives
            ' "1:5:0", which TimeSpan.Parse reads as 01:05:00.
            ts = CStr(Hours.Value) + ":" + CStr(Mins.Value) + ":" + CStr(Secs.Value)

            LabTimers.LabTimer(TimerIndex).Enabled = False ' stop any running countdown
            LabTimers.LabTimerLbl(TimerIndex).Text = ts
            Timer(TimerIndex).RepeatVal = TimeSpan.Parse(ts)
            ' Total restarts at OLE Automation date zero and RepeatNb at 0, so the countdown
            ' starts fresh.
            Timer(TimerIndex).Total = DateTime.FromOADate(0)

            Timer(TimerIndex).CountDown = True
            Timer(TimerIndex).BeepAlarm = CheckSound.Checked
            Timer(TimerIndex).PopUpAlarm = CheckPopUp.Checked
            Timer(TimerIndex).Repeat = CheckRepeat.Checked
            Timer(TimerIndex).RepeatNb = 0
            Timer(TimerIndex).Actions = ActionList.SelectedItems
            TimerPopUp.TimerStatus(TimerIndex).Text = "--"

            msg = "Actions: "

            ' The summary appends the stored number to the button and sound entries, and leaves an
            ' entry out when no number was picked (-1).
            For Each action In ActionList.SelectedItems
                If action = "Trigger with User Button" Then
                    If Timer(TimerIndex).BtnTrigger <> -1 Then
                        UserBtn(Timer(TimerIndex).BtnTrigger).Timer = TimerIndex
                        UserBtn(Timer(TimerIndex).BtnTrigger).TimerCntDwnValue = TimeSpan.Parse(ts)
                        action = action + " " + CStr(Timer(TimerIndex).BtnTrigger)
                    Else
                        action = ""
                    End If
                ElseIf action = "Play Sound" Then
                    If Timer(TimerIndex).PlaySound <> -1 Then
                        action = action + " " + CStr(Timer(TimerIndex).PlaySound)
                    Else
                        action = ""
                    End If
                End If
                If action <> "" Then msg = msg & action & ", "
            Next

            If CheckSound.Checked Then msg += "Beep, "
            If CheckPopUp.Checked Then msg += "PopUp, "
            If CheckRepeat.Checked Then msg += "Repeat, "

            ' For example, "Actions: Play Sound 3, Beep, " becomes "Actions: Play Sound 3, Beep".
            LabTimers.TimerAction(TimerIndex).Text = msg.TrimEnd(",", " ")

        Else
            ' All three fields at zero means no countdown, so the timer is returned to its initial
            ' state instead.
            LabTimers.InitTimer(TimerIndex)
        End If

        Me.Close()

    End Sub

    Private Sub ActionList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionList.SelectedIndexChanged

        Dim ItemPick As ItemPicker
        Dim Dresult As Windows.Forms.DialogResult
        Dim NewItemNo As Integer
        Dim RemoveIndex As Integer
        Dim ResetButton As Boolean = False
        Dim ResetSound As Boolean = False
        Dim TimerIndex As Short = CShort(Me.Text.Substring(24)) - 1

        If AllowSelection Then
            RemoveIndex = -1
            ' Both flags start True and are cleared only when their action is still selected and a
            ' number is already stored, so unselecting an action resets its number to -1 after the
            ' loop.
            ResetButton = True
            ResetSound = True

            For Each action In ActionList.SelectedItems
                If action = "Trigger with User Button" Then
                    ' The picker opens only when no button is assigned yet, and later selection
                    ' changes keep an existing assignment.
                    If Timer(TimerIndex).BtnTrigger = -1 Then
                        ItemPick = New ItemPicker
                        For i = 1 To NUSERBUTTONS
                            ItemPick.ItemList.Items.Add(UserBtn(i).EventString)
                        Next
                        Dresult = ItemPick.ShowDialog(Me)
                        If Dresult = Windows.Forms.DialogResult.OK Then
                            NewItemNo = ItemPick.SelectedItem
                            ' Only picks 1 to 12 are stored; any other result, or a cancelled
                            ' dialog, marks the item for deselection.
                            If NewItemNo > 0 And NewItemNo < 13 Then
                                Timer(TimerIndex).BtnTrigger = NewItemNo
                                AllowSelection = True
                                ' Leaving here skips the reset steps, so the newly stored number
                                ' survives this pass.
                                Exit Sub
                            Else
                                RemoveIndex = ActionList.Items.IndexOf(action)
                            End If
                        Else
                            RemoveIndex = ActionList.Items.IndexOf(action)
                        End If
                    Else
                        ResetButton = False
                    End If
                End If
                If action = "Play Sound" Then
                    If Timer(TimerIndex).PlaySound = -1 Then
                        ItemPick = New ItemPicker
                        For i = 1 To NUSERSOUNDS
                            ItemPick.ItemList.Items.Add(Sounds(i).Name)
                        Next
                        Dresult = ItemPick.ShowDialog(Me)
                        If Dresult = Windows.Forms.DialogResult.OK Then
                            NewItemNo = ItemPick.SelectedItem
                            ' Sounds accept picks 1 to 20; anything else, or a cancel, is handled
                            ' like the button case.
                            If NewItemNo > 0 And NewItemNo < 21 Then
                                Timer(TimerIndex).PlaySound = NewItemNo
                                AllowSelection = True
                                Exit Sub
                            Else
                                RemoveIndex = ActionList.Items.IndexOf(action)
                            End If
                        Else
                            RemoveIndex = ActionList.Items.IndexOf(action)
                        End If
                    Else
                        ResetSound = False
                    End If
                End If
            Next
            If ResetButton Then Timer(TimerIndex).BtnTrigger = -1
            If ResetSound Then Timer(TimerIndex).PlaySound = -1
            If RemoveIndex <> -1 Then
                ' Unselects the rejected action so the list stops showing it as chosen while its
                ' number stays -1.
                ActionList.SetSelected(RemoveIndex, False)
            End If
            AllowSelection = True
        End If

    End Sub

End Class
