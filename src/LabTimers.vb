' Runs three lab timers, numbered 0 to 2, that can count up or count down; the state of each lives
' in DataMngmnt.Timer and is shown through indexed control arrays. The Start button sets the
' reference time Start, and the stop/reset button banks elapsed or remaining time into Total and
' marks the timer InProgress, meaning paused. While a timer runs, a 250 ms tick recomputes its
' value from Start and Total. When a countdown reaches zero, the tick re-arms or stops that timer
' and then runs each configured action in DataMngmnt.Timer(Index).Actions.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class LabTimers
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Bound to both Load and FormClosed, so every timer is reset when the form opens and again
    ''' when it closes, which also unlinks any user buttons.
    ''' </summary>
    Private Sub LabTimers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load, Me.FormClosed
        Dim Index As Short

        For Index = 0 To 2
            InitTimer(Index)
        Next
    End Sub

    ''' <summary>
    ''' Puts one timer back to an idle count-up state. The 250 ms interval means the displayed
    ''' seconds lag real time by at most a quarter second.
    ''' </summary>
    Public Sub InitTimer(ByVal Index As Integer)
        TimerAction(Index).Text = "Actions:"
        LabTimerLbl(Index).Text = "0:0:0"
        LabTimerComment(Index).Text = ""
        LabTimer(Index).Interval = 250
        LabTimer(Index).Enabled = False
        DataMngmnt.Timer(Index).Start = Date.FromOADate(0)
        DataMngmnt.Timer(Index).Total = Date.FromOADate(0)
        DataMngmnt.Timer(Index).CountDown = False
        DataMngmnt.Timer(Index).InProgress = False
        DataMngmnt.Timer(Index).PlaySound = -1
        DataMngmnt.Timer(Index).Repeat = False
        DataMngmnt.Timer(Index).RepeatNb = 0
        DataMngmnt.Timer(Index).BeepAlarm = False
        DataMngmnt.Timer(Index).PopUpAlarm = False
        ' A positive BtnTrigger names the linked user button; that button's Timer link and
        ' countdown value are cleared before the timer's own link is set to -1.
        If DataMngmnt.Timer(Index).BtnTrigger > 0 Then
            DataMngmnt.UserBtn(DataMngmnt.Timer(Index).BtnTrigger).Timer = -1
            DataMngmnt.UserBtn(DataMngmnt.Timer(Index).BtnTrigger).TimerCntDwnValue = TimeSpan.Zero
        End If
        DataMngmnt.Timer(Index).BtnTrigger = -1
    End Sub

    Private Sub TimerSetTime(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabTimerLbl.Click
        ' The control array index is zero-based, so the caption shows Index + 1.
        Dim Index As Short = LabTimerLbl.GetIndex(eventSender)
        TimerInput.Text = "Set CountDown for Timer " & Index + 1
        TimerInput.Show()
    End Sub

    Private Sub LabTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabTimer.Tick
        Dim TimerValue As Double
        Dim strAction As String
        Dim strTimer As String = ""
        Dim Index As Short = LabTimer.GetIndex(eventSender)
        Dim ActionChk As Boolean
        Dim temp As String = ""

        ' Count-up value = now − Start + Total, in OADate days. For example, Start 10:00:00 and
        ' now 10:00:30 with Total 0 give 30/86400 ≈ 0.000347.
        If Not DataMngmnt.Timer(Index).CountDown Then
            TimerValue = TimeOfDay.ToOADate - DataMngmnt.Timer(Index).Start.ToOADate + DataMngmnt.Timer(Index).Total.ToOADate 'use OADate to calculate the value of time which is stored as double
        Else
            ' In a countdown, Start is the moment the countdown ends, so Start − now + Total is
            ' the time remaining.
            TimerValue = DataMngmnt.Timer(Index).Start.ToOADate - TimeOfDay.ToOADate + DataMngmnt.Timer(Index).Total.ToOADate
            ' Reaching zero is the only point where alarms and actions run.
            If TimerValue <= 0 Then
                TimerValue = 0
                ' The action caption is saved here because the non-repeat branch below resets it,
                ' and the user-button trigger restores it.
                strAction = TimerAction(Index).Text
                Dim TimeString As String = RecordingSession.GetTime(False)
                DataMngmnt.Timer(Index).InProgress = False
                DataMngmnt.Timer(Index).Total = Date.FromOADate(0)
                ' When repeating, the timer stays enabled and is re-armed for RepeatVal from now.
                ' The label briefly shows the TimeSpan form, for example 00:05:00, until the next
                ' tick.
                If DataMngmnt.Timer(Index).Repeat Then
                    DataMngmnt.Timer(Index).Start = TimeOfDay.Add(DataMngmnt.Timer(Index).RepeatVal)
                    LabTimerLbl(Index).Text = DataMngmnt.Timer(Index).RepeatVal.ToString
                    DataMngmnt.Timer(Index).RepeatNb = DataMngmnt.Timer(Index).RepeatNb + 1
                Else
                    DataMngmnt.Timer(Index).CountDown = False
                    LabTimer(Index).Enabled = False
                    TimerAction(Index).Text = "Actions:"
                    LabTimerLbl(Index).Text = "0:0:0"
                    DataMngmnt.Timer(Index).Start = Date.FromOADate(0)
                End If
                If DataMngmnt.Timer(Index).PopUpAlarm Then
                    TimerPopUp.TimerStatus(Index).Text = TimeString
                    TimerPopUp.Show()
                End If
                ' The log text is the current time plus either the timer number or the user's
                ' comment. On repeats, the repeat count is appended as (Rn).
                If LabTimerComment(Index).Text = "" Then
                    strTimer = TimeString & " -> Timer " & Index + 1
                Else
                    strTimer = TimeString & " -> " & LabTimerComment(Index).Text
                End If
                If DataMngmnt.Timer(Index).Repeat Then strTimer = strTimer & " (R" & DataMngmnt.Timer(Index).RepeatNb & ") "
                For Each obj In DataMngmnt.Timer(Index).Actions
                    If obj = "Include in LabBook" Then
                        Dim SessionNoteChanged = Environment.NewLine + strTimer
                        RecordingSession.SessionNote.AppendText(SessionNoteChanged)
                        RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
                        RecordingSession.SessionNote.ScrollToCaret()
                    End If
                    ' The picture is taken only if the webcam is on.
                    If obj = "Take Webcam Picture" And DataMngmnt.WebCamOn Then
                        Dim WebCamPic As SingleFrameWebCam
                        WebCamPic = MainWebCam.TakePic()
                        If Not IsNothing(WebCamPic) And DataMngmnt.Timer(Index).Repeat = True Then
                            ' webcampic pops up, but is ignored
                            WebCamPic.WebImCaption.Text = "Automatic"
                            WebCamPic.AutoName.Checked = True
                            WebCamPic.LinkIt.Checked = False
                            WebCamPic.cmdSave_Click(System.DBNull.Value, eventArgs)
                            WebCamPic.Close()
                        End If
                    End If

                    '''''''''''Cheetah
                    If obj = "Start Cheetah Recording" And DataMngmnt.CheetahOn = True Then
                        ConnectToCheetah.mNetComClient.SendCommand("-StartRecording", temp)
                    End If

                    If obj = "Stop Cheetah Recording" And DataMngmnt.CheetahOn = True Then
                        ConnectToCheetah.mNetComClient.SendCommand("-StopRecording", temp)
                    End If

                    If obj = "Send as Cheetah Event" And DataMngmnt.CheetahOn = True Then
                        ' Tabs and spaces become underscores, so the event text stays a single
                        ' token inside the quoted -PostEvent argument.
                        ConnectToCheetah.mNetComClient.SendCommand("-PostEvent """ & Replace(strTimer.Replace(vbTab, "_"), " ", "_") & """ 0 0", temp)
                    End If


                    '''''''''''Sequencer
                    If obj = "Start Sequencer" And DataMngmnt.CheetahOn = True And LBSequencer.SeqLoaded = True Then
                        LBSequencer.StartSeq_Click(System.DBNull.Value, eventArgs)
                    End If

                    If obj = "Stop Sequencer" And DataMngmnt.CheetahOn = True And LBSequencer.SeqLoaded = True Then
                        LBSequencer.StopSeq_Click(System.DBNull.Value, eventArgs)
                    End If

                    '''''''''''Audio Recording
                    If obj = "Start/Pause Audio Recording" And DataMngmnt.MicroOn = True Then
                        Audio.AudioRec_Click(System.DBNull.Value, eventArgs)
                    End If
                    If obj = "Save Audio Recording" And DataMngmnt.MicroOn = True Then
                        Audio.AudioSave_Click(System.DBNull.Value, eventArgs)
                    End If


                    ' Re-arms this timer as a countdown using the linked user button's countdown
                    ' value. TimerValue is recomputed so that the final display shows the new
                    ' remaining time, not zero.
                    If obj = "Trigger with User Button" Then
                        DataMngmnt.Timer(Index).Start = TimeOfDay.Add(DataMngmnt.UserBtn(DataMngmnt.Timer(Index).BtnTrigger).TimerCntDwnValue)
                        TimerValue = DataMngmnt.Timer(Index).Start.ToOADate - TimeOfDay.ToOADate + DataMngmnt.Timer(Index).Total.ToOADate
                        DataMngmnt.Timer(Index).CountDown = True
                        TimerAction(Index).Text = strAction
                    End If
                    ' PlaySound = -1 means no sound is selected; this is the value InitTimer sets.
                    If obj = "Play Sound" Then If Not (DataMngmnt.Timer(Index).PlaySound = -1) Then RecordingSession.PlaySound(DataMngmnt.Timer(Index).PlaySound)
                    If obj = "Send to Tracker" And DataMngmnt.TrackerOn Then
                        ' The event text is written first and Commit is set second, so the tracker
                        ' records the text that was just written.
                        DataMngmnt.TrackVi.SetControlValue("Event to record:", Replace(strTimer.Replace(vbTab, "_"), " ", "_"))
                        DataMngmnt.TrackVi.SetControlValue("Commit?", 1)
                    End If
                    If obj = "Send to VideoRecord" And DataMngmnt.VideoRecordOn Then
                        ' The comment is sent only when the video recorder's Save? control reads
                        ' true.
                        ActionChk = DataMngmnt.VRvi.GetControlValue("Save?")
                        If ActionChk Then
                            DataMngmnt.VRvi.SetControlValue("Comment", Replace(strTimer.Replace(vbTab, "_"), " ", "_"))
                            DataMngmnt.VRvi.SetControlValue("Commit", 1)
                        End If
                    End If

                Next
                If DataMngmnt.Timer(Index).BeepAlarm Then
                    ' Each timer plays its own file, beep-1 to beep-3, in the background so that
                    ' the tick does not block.
                    My.Computer.Audio.Play(DataMngmnt.GetFileLocation("sounds/beep-" & Index + 1 & ".wav", False), AudioPlayMode.Background)
                End If
            End If
        End If
        ' The display is built from hour-of-day, minute and second without padding, which matches
        ' the 0:0:0 format. For example, 0.0625 days shows as 1:30:0.
        LabTimerLbl(Index).Text = Hour(Date.FromOADate(TimerValue)) & ":" & Minute(Date.FromOADate(TimerValue)) & ":" & Second(Date.FromOADate(TimerValue))
    End Sub

    ''' <summary>
    ''' For a fresh start, the label text (for example 0:5:0, meaning 5 minutes) is added to the
    ''' current time. In count-up mode the label reads 0:0:0, so Start becomes the current time.
    ''' </summary>
    Private Sub StartLabTimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartLabTimer.Click
        Dim Index As Short = StartLabTimer.GetIndex(eventSender)
        If Not DataMngmnt.Timer(Index).InProgress Then
            Dim StartVal As TimeSpan
            StartVal = TimeSpan.Parse(LabTimerLbl(Index).Text)
            DataMngmnt.Timer(Index).Start = TimeOfDay.Add(StartVal)
        Else
            ' Resuming after a pause restarts from now, because the time before the pause is
            ' already held in Total.
            DataMngmnt.Timer(Index).Start = TimeOfDay
        End If
        LabTimer(Index).Enabled = True
    End Sub

    Private Sub SRLabTimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SRLabTimer.Click
        Dim Index As Short = SRLabTimer.GetIndex(eventSender)
        If LabTimer(Index).Enabled Then
            LabTimer(Index).Enabled = False
            If Not DataMngmnt.Timer(Index).CountDown Then
                ' On pause, a count-up timer adds the run just ended to Total. For example, Total
                ' 0:01:00 plus 30 s gives 0:01:30.
                DataMngmnt.Timer(Index).Total = Date.FromOADate(DataMngmnt.Timer(Index).Total.ToOADate + TimeOfDay.ToOADate - DataMngmnt.Timer(Index).Start.ToOADate)
            Else
                ' On pause, a countdown stores its remaining time in Total; Start then becomes the
                ' current time when the timer is resumed.
                DataMngmnt.Timer(Index).Total = Date.FromOADate(DataMngmnt.Timer(Index).Total.ToOADate - TimeOfDay.ToOADate + DataMngmnt.Timer(Index).Start.ToOADate)
            End If
            DataMngmnt.Timer(Index).InProgress = True
        Else
            ' Pressing this button on a timer that is not running resets it completely.
            InitTimer(Index)
        End If
    End Sub
    Private Sub LabTimerRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LabTimerRec.Click
        Dim Index As Short = LabTimerRec.GetIndex(eventSender)
        Dim strTimer As String
        Dim strAction As String = "                                                  "
        Dim TimeString As String = RecordingSession.GetTime(False)
        ' Appends a snapshot line to the session note: the current time, the timer number, the
        ' displayed value and the comment. The caret is then moved to the end so that the newest
        ' entry stays visible.
        strTimer = Environment.NewLine + " [" & TimeString & "] Timer" & Index + 1 & ":" & "(" & LabTimerLbl(Index).Text
        strTimer = strTimer & ") -> " & LabTimerComment(Index).Text
        RecordingSession.SessionNote.AppendText(strTimer)
        RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
        RecordingSession.SessionNote.ScrollToCaret()
    End Sub

End Class
