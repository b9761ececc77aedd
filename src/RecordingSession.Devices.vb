' Handles the form's toolbar shortcuts and its connections to external acquisition programs, each
' tracked by a Boolean flag such as CheetahOn, TrackerOn or EmpathyOn and counted in
' NbExtConnections. Connect handlers create an automation object with CreateObject, get a VI
' reference from its ApplicationDirectory plus a sub-path, and read the VI's "Connected?" control;
' only when that reads 0 do they set the flag, raise the counter, turn ExternalConnect green and
' enable ExternalTimer. ExternalTimer_Tick then polls each connected program for a time stamp into
' TimeStampLbl, and a runtime error, or a non-positive ExecState from the tracker, Empathy or
' video-record VIs, sends it to a shared teardown that clears every flag still set and lowers the
' counter. Disconnect handlers undo the same counter, flag and icon state by hand, so connects and
' disconnects must stay paired to keep NbExtConnections matching the flags.
Partial Class RecordingSession
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click lowers the zoom by 0.1 only while it is above 0.3, so from 0.35 a click gives
    ''' 0.25, after which the guard blocks further zooming out.
    ''' </summary>
    Private Sub ZoomOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZoomOut.Click
        If SessionNote.ZoomFactor > 0.3 Then SessionNote.ZoomFactor -= 0.1
    End Sub

    ''' <summary>
    ''' The toolbar buttons forward to the menu handlers with the same sender and e, so toolbar and
    ''' menu share one code path.
    ''' </summary>
    Private Sub ChooseNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChooseNew.Click
        FileNew_Click(sender, e)
    End Sub

    Private Sub ChooseOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChooseOpen.Click
        LBFileOpen_Click(sender, e)
    End Sub

    Private Sub ChooseSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChooseSave.Click
        LBFileSave_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each connected source that answers overwrites TimeStampLbl in turn, so with several sources
    ''' connected the label shows the last one in this order, down to BBox.
    ''' </summary>
    Private Sub ExternalTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExternalTimer.Tick
        Dim tstamp As String
        Dim CheetahTS As String
        Dim TrackerTS As Double
        Dim DeutTSRet As Integer
        ' The reply is read back from this buffer after SendCommand returns, and its 50 spaces are
        ' the room given to it.
        Dim Empty As String = "                                                  "
        ' Besides runtime errors, a non-positive ExecState from the tracker, Empathy or
        ' video-record VIs also jumps to the same teardown label.
        On Error GoTo CommTimer_Expired 'Trap errors and assume software shut down (12/03/09)
        If CheetahOn Then
            '!!!!!!!!!!!!!!!!!!!!!NEW: we are accounting for the label resetting time (seconds as opposed to millisecond denoted time records)!!!!!!!!!!!!
            ConnectToCheetah.mNetComClient.SendCommand("-GetTimeStamp", Empty)
            ' A reply shorter than two characters makes Substring raise an error, which also ends
            ' in the teardown.
            CheetahTS = Empty.Substring(2) 'Get rid of "N=" that preceeds the command return
            tstamp = CheetahTS
            TimeStampLbl.Text = tstamp

        End If
        If TrackerOn Then
            ' An ExecState above zero is taken as the VI still running; zero or below is handled
            ' as the tracker having gone away.
            TrackerExecState = TrackVi.ExecState()
            If TrackerExecState > 0 Then
                TimeStampLbl.Text = TrackVi.GetControlValue("Time Stamp")
            Else
                GoTo CommTimer_Expired
            End If
        End If
        If EmpathyOn Then
            EPBoxExecState = EPvi.ExecState
            If EPBoxExecState > 0 Then
                TimeStampLbl.Text = EPvi.GetControlValue("Tstamp")
            Else
                GoTo CommTimer_expired
            End If
        End If
        If VideoRecordOn Then
            VRExecState = VRvi.ExecState
            If VRExecState > 0 Then
                TimeStampLbl.Text = VRvi.GetControlValue("Tstamp")
            Else
                GoTo CommTimer_expired
            End If
        End If
        If DualVideoRecordOn Then
            DVRExecState = DVRvi.ExecState
            If DVRExecState > 0 Then
                TimeStampLbl.Text = DVRvi.GetControlValue("Tstamp")
            Else
                GoTo CommTimer_expired
            End If
        End If
        If TripleVideoRecordOn Then
            TVRExecState = TVRvi.ExecState
            If TVRExecState > 0 Then
                TimeStampLbl.Text = TVRvi.GetControlValue("Tstamp")
            Else
                GoTo CommTimer_expired
            End If
        End If
        If DeuteronOn Then
            ' TrackerTS is shown only when DeutGetTime returns 0; any other return leaves both the
            ' label and DeuteronOn untouched instead of reaching the teardown.
            DeutTSRet = DeutGetTime(101, TrackerTS)
            If DeutTSRet = 0 Then
                TimeStampLbl.Text = TrackerTS
            End If
        End If
        If BBoxOn Then
            ' BBox is polled like the VIs, but a non-positive ExecState only skips the update
            ' rather than jumping to the teardown.
            BBoxExecState = BBoxvi.ExecState
            If BBoxExecState > 0 Then
                TimeStampLbl.Text = BBoxvi.GetControlValue("Tstamp")
            End If
        End If
        ' Keeps the normal path from falling through into the teardown label.
        Exit Sub
CommTimer_expired:
        ExternalTimer.Enabled = False 'Disable timer so that we have only one warning message 
        'If timer is pre-emted before the software is shut down
        Dim ExternProblems As Integer = 0
        ' Every source still flagged on is dropped, not just the one that failed, because all
        ' paths share this label without recording which source triggered it.
        If CheetahOn Then
            MsgBox("WARNING: Problem communicating with Cheetah...Assuming Cheetah has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* turning cheetah OFF", InfoMsgBoxStyle)
            ' Re-enables the connect controls on the ConnectToCheetah form so the user can connect
            ' again.
            ConnectToCheetah.ServerName.Enabled = True
            ConnectToCheetah.ConnectBtn.Enabled = True
            ConnectToCheetah.DisconnectBtn.Enabled = False
            ConnectCheetah.Image = Global.LabBook.My.Resources.Resources.Disconnected
            CheetahOn = False
            ExternProblems += 1
        End If
        If TrackerOn Then
            MsgBox("WARNING: Problem communicating with Tracker...Assuming the Tracker has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting the Tracker", InfoMsgBoxStyle)
            TrackerOn = False
            ConnectToTrackerToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
        End If
        If EmpathyOn Then
            MsgBox("WARNING: Problem communicating with The Empathy Box...Assuming the Empathy Box has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting the Empathy program", InfoMsgBoxStyle)
            EmpathyOn = False
            ConnectToEmpathyBoxToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
        End If
        If VideoRecordOn Then
            MsgBox("WARNING: Problem communicating with VideoRecord...Assuming VideoRecord has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting VideoRecord", InfoMsgBoxStyle)
            VideoRecordOn = False
            ConnectToVideoRecordToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
        End If
        If DualVideoRecordOn Then
            MsgBox("WARNING: Problem communicating with DualVideoRecord...Assuming DualVideoRecord has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting DualVideoRecord", InfoMsgBoxStyle)
            DualVideoRecordOn = False
            ' The dual and triple recorders share the ConnectToVideoRecordToolStripMenuItem icon
            ' with the single-camera recorder.
            ConnectToVideoRecordToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
        End If
        If TripleVideoRecordOn Then
            MsgBox("WARNING: Problem communicating with TripleVideoRecord...Assuming TripleVideoRecord has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting TripleVideoRecord", InfoMsgBoxStyle)
            TripleVideoRecordOn = False
            ConnectToVideoRecordToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
        End If
        If DeuteronOn Then
            MsgBox("WARNING: Problem communicating with the Deuteron Software...Assuming Deuteron has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting the Deuteron software", InfoMsgBoxStyle)
            DeuteronOn = False
            ConnectToDeuteronToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
        End If
        If BBoxOn Then
            MsgBox("WARNING: Problem communicating with the ButtonBox Software...Assuming the Button Box interface has been turned off", WarningMsgBoxStyle)
            MsgBox("Make sure to disconnect (or quit) Labbook *before* quiting the Button box Interface software", InfoMsgBoxStyle)
            BBoxOn = False
            ConnectToButtonBoxToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
            ExternProblems += 1
            ' BBox is the only source here that also lowers NbPolledDevices, which decides below
            ' whether ExtDevicePollTimer keeps running.
            NbPolledDevices -= 1
        End If
        NbExtConnections -= ExternProblems
        ' A count of zero or below turns the indicator orange; the count itself is shown whatever
        ' its value.
        If NbExtConnections <= 0 Then
            ExternalConnect.BackColor = System.Drawing.Color.Orange
        End If
        ExternalConnect.Text = NbExtConnections

        ' Every flag tested here was cleared above if it was set, so unless another handler set
        ' one while the message boxes were shown, this takes the Else branch and the timer stays
        ' off.
        If CheetahOn Or TrackerOn Or EmpathyOn Or VideoRecordOn Or DeuteronOn Or BBoxOn Then
            ExternalTimer.Enabled = True
        Else
            TimeStampLbl.Visible = False
        End If

        ' A count of zero or a negative count both stop the device poll timer.
        If NbPolledDevices <= 0 Then
            ExtDevicePollTimer.Enabled = False
        End If
    End Sub

    Private Sub ConnectToCheetahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectCheetah.Click
        ConnectToCheetah.Show()
    End Sub

    Private Sub ViewCheetahDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCheetahData.Click
        ' The command window opens only while CheetahOn is set; otherwise the click does nothing.
        If CheetahOn Then CheetahCommandCenter.Show()
    End Sub

    Private Sub GetCheetahDataFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetCheetahDataFolderToolStripMenuItem.Click
        Dim Empty As String = "   "
        Dim LabbookDataFolderLine As String
        If CheetahOn Then
            ' The reply lands in the three-space buffer, and Substring(2) drops its two-character
            ' prefix as in ExternalTimer_Tick.
            ConnectToCheetah.mNetComClient.SendCommand("-GetDataDirectory", Empty)
            LabbookDataFolderLine = Environment.NewLine & "Current Cheetah Data Folder -> " & Empty.Substring(2)
            SessionNote.AppendText(LabbookDataFolderLine)
            ' Moving the caret to the end before ScrollToCaret scrolls the note to the line just
            ' appended.
            SessionNote.SelectionStart = SessionNote.Text.Length
            SessionNote.ScrollToCaret()
        End If
    End Sub

    Private Sub CheetahInteractionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheetahInteractionToolStripMenuItem.Click
        If CheetahOn Then CheetahInteractionWindow.Show()
    End Sub

    Private Sub SequencerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SequencerToolStripMenuItem.Click
        LBSequencer.Show()
    End Sub

    ''' <summary>
    ''' The TrackerAlone, LickAndRun, TandS and ImageServer entries differ only in the automation
    ''' class, the preset VI and the sub-path handed to ConnectToTracker; each refuses while
    ''' CheetahOn is set and does nothing if TrackerOn already is.
    ''' </summary>
    Private Sub TrackerAloneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackerAloneToolStripMenuItem.Click
        On Error GoTo genErr
        If Not CheetahOn Then
            If Not TrackerOn Then
                ' ConnectToTracker replaces both lvapp, through CreateObject, and TrackVi, through
                ' GetVIReference, so the objects set here are superseded once it succeeds.
                lvapp = New Tracker.Application
                TrackVi = TAvi
                TrackerExecState = New Tracker.ExecStateEnum
                ConnectToTracker("Tracker.Application", MELDALIXTrackerPath)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...")
        End If
        Exit Sub
genErr: MsgBox("Tracker Connection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description & vbCrLf & "Tracker Path: " & MELDALIXTrackerPath, ErrorMsgBoxStyle)
    End Sub

    Private Sub LickAndRunToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LickAndRunToolStripMenuItem.Click
        On Error GoTo genErr
        If Not CheetahOn Then
            If Not TrackerOn Then
                lvapp = New LickAndRun.Application
                TrackVi = LRvi
                TrackerExecState = New LickAndRun.ExecStateEnum
                ConnectToTracker("LickAndRun.Application", MELDALIXLickAndRunPath)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...")
        End If
        Exit Sub
genErr: MsgBox("Lick-and-run Connection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description & vbCrLf & "Lick and Run Path: " & MELDALIXLickAndRunPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' viSubPath is joined to ApplicationDirectory with a plain +, so any separator between them
    ''' has to come from one of the two strings.
    ''' </summary>
    Private Sub ConnectToTracker(ByVal LVApplication As String, ByVal viSubPath As String)
        On Error GoTo genErr
        lvapp = CreateObject(LVApplication)
        viPath = lvapp.ApplicationDirectory() + viSubPath
        TrackVi = lvapp.GetVIReference(viPath)
        Dim TrackerIsConnected As Integer = TrackVi.GetControlValue("Connected?") 'Get value from LBConnected indicator on tracker
        ' indicating whether cheetah is connected or not.
        If TrackerIsConnected = 0 Then
            ' Reached only when Connected? reads 0; any other value leaves TrackerOn False and the
            ' counter unchanged, which ImageServerToolStripMenuItem_Click relies on to clear
            ' ImageServerOn.
            Dim LabbookLine As String = GetTime(False)
            TrackerOn = True
            TimeStampLbl.Visible = True
            ExternalTimer.Enabled = True
            NbExtConnections += 1
            ExternalConnect.BackColor = System.Drawing.Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ConnectToTrackerToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.connected
            ' ImageServerOn is set by the image-server caller before this call, so that connection
            ' skips the interaction window.
            If Not ImageServerOn Then TrackerInteractionWindow.Show()
        Else
            MsgBox("The tracker is already connected to Cheetah. Connect to Cheetah directly...")
        End If
        Exit Sub
' An error before the Connected? check lands here with no flag set and no counter raised.
genErr: MsgBox("Tracker Connection Error: " & Err.Number & vbCrLf & "Path:" & viPath & vbCrLf & "Description: " & Err.Description, ErrorMsgBoxStyle)
    End Sub

    Private Sub DisconnectFromTrackerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectFromTrackerToolStripMenuItem.Click
        On Error GoTo TrackerDisconnectErr
        If TrackerOn Then
            ' Mirrors the connect side: the counter drops by one, and at zero or below the
            ' indicator turns orange, the time stamp is hidden and polling stops.
            NbExtConnections -= 1
            If NbExtConnections <= 0 Then
                ExternalConnect.BackColor = System.Drawing.Color.Orange
                TimeStampLbl.Visible = False
                ExternalTimer.Enabled = False
            End If
            ExternalConnect.Text = NbExtConnections
            ConnectToTrackerToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected

            TrackerOn = False
            ' ImageServerOn is cleared as well, since the image server connects through the same
            ' TrackerOn flag.
            ImageServerOn = False
            TrackerInteractionWindow.Close()
            DoTrackerWarning = True
        End If
        Exit Sub
TrackerDisconnectErr: MsgBox("Tracker Disconnection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description, ErrorMsgBoxStyle)
    End Sub

    Private Sub TrackerInteractionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackerInteractionToolStripMenuItem.Click
        ' The interaction window is withheld while the tracker connection is an image server.
        If TrackerOn And Not ImageServerOn Then TrackerInteractionWindow.Show()
    End Sub

    Private Sub TandSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TandSToolStripMenuItem.Click
        On Error GoTo genErr
        If Not CheetahOn Then
            If Not TrackerOn Then
                lvapp = New TrackerSound.Application
                TrackVi = TandSvi
                TrackerExecState = New TrackerSound.ExecStateEnum
                ConnectToTracker("TrackerSound.Application", MELDALIXTandSPath)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub
genErr: MsgBox("Tracker and Sound Connection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description & vbCrLf & "TandS Path: " & MELDALIXTandSPath, ErrorMsgBoxStyle)
    End Sub

    Private Sub ImageServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageServerToolStripMenuItem.Click
        On Error GoTo genErr
        If Not CheetahOn Then
            If Not TrackerOn Then
                lvapp = New ImageServer2.Application
                TrackVi = ImServvi
                TrackerExecState = New ImageServer2.ExecStateEnum
                ' Set before connecting so ConnectToTracker skips the interaction window for this
                ' connection.
                ImageServerOn = True
                ConnectToTracker("ImageServer2.Application", MELDALIXImageServerPath)
                ImageServerOn = TrackerOn ' cleared again when the connect failed or was refused
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub
genErr: MsgBox("Image Server Connection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description & vbCrLf & "ImageServer Path: " & MELDALIXImageServerPath, ErrorMsgBoxStyle)
    End Sub

    Private Sub ConnectToMatlabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToMatlabToolStripMenuItem.Click
        ConnectToMatlab.Show()
    End Sub

    Private Sub MatlabInteractionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestMatlabToolStripMenuItem.Click
        If MatlabOn Then
            MatlabInteraction.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the tracker entries, this item toggles: clicking while EmpathyOn is set runs the
    ''' disconnect branch.
    ''' </summary>
    Private Sub ConnectToEmpathyBoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToEmpathyBoxToolStripMenuItem.Click
        On Error GoTo EmpathyBoxConnectFail
        If Not CheetahOn Then
            If Not EmpathyOn Then
                lvapp = New EmpathyBox.Application
                EPBoxExecState = New EmpathyBox.ExecStateEnum
                ConnectToEPBox("EmpathyBox.Application", CENLEPBoxPath)
            Else 'Close connection
                NbExtConnections -= 1
                If NbExtConnections <= 0 Then
                    ExternalConnect.BackColor = Color.Orange
                    TimeStampLbl.Visible = False
                    ExternalTimer.Enabled = False
                End If
                ExternalConnect.Text = NbExtConnections
                ConnectToEmpathyBoxToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.Disconnected
                EmpathyOn = False
                ' Writing 0 back to Connected? releases the VI, so a later ConnectToEPBox check
                ' can read 0 and connect again.
                EPvi.SetControlValue("Connected?", 0)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub
EmpathyBoxConnectFail: MsgBox("EmpathyBox Connection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description & vbCrLf & "EmpathyBox Path: " & CENLEPBoxPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Follows the same steps as ConnectToTracker but stores the VI in EPvi, and after connecting
    ''' it claims the VI by writing 1 to Connected?.
    ''' </summary>
    Private Sub ConnectToEPBox(ByVal LVApplication As String, ByVal viSubPath As String)
        On Error GoTo EmpathyConnectErr
        lvapp = CreateObject(LVApplication)
        viPath = lvapp.ApplicationDirectory() + viSubPath
        EPvi = lvapp.GetVIReference(viPath)
        Dim TrackerIsConnected As Integer = EPvi.GetControlValue("Connected?") 'Get value from LBConnected indicator on tracker
        ' indicating whether cheetah is connected or not.
        If TrackerIsConnected = 0 Then
            EmpathyOn = True
            TimeStampLbl.Visible = True
            ExternalTimer.Enabled = True
            NbExtConnections += 1
            ExternalConnect.BackColor = Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ConnectToEmpathyBoxToolStripMenuItem.Image = Global.LabBook.My.Resources.Resources.connected
            ' With Connected? at 1, any later connect attempt that reads this control sees the box
            ' as taken and is refused.
            EPvi.SetControlValue("Connected?", 1)
        Else
            MsgBox("The EmpathyBox is already connected...", WarningMsgBoxStyle)
        End If
        Exit Sub
EmpathyConnectErr: MsgBox("Connection Error: " & Err.Number & vbCrLf & "Path:" & viPath & vbCrLf & "Description: " & Err.Description, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Connects the single-camera recorder through ConnectToVideoRec; clicking again while
    ''' VideoRecordOn is set does nothing.
    ''' </summary>
    Private Sub SingleCameraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleCameraToolStripMenuItem.Click
        On Error GoTo genErr
        If Not CheetahOn Then
            If Not VideoRecordOn Then
                lvapp = New VideoRecord.Application
                VRExecState = New VideoRecord.ExecStateEnum
                ConnectToVideoRec("VideoRecord.Application", MELDALIXVideoRecordPath)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub
genErr: MsgBox("VideoRecord Connection Error: " & Err.Number & vbCrLf & "Description: " & Err.Description & vbCrLf & "VideoRecord Path: " & MELDALIXVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

End Class
