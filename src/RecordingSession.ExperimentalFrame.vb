' Connects the recording session form to external recording, logging, sound and button-box
' programs through COM automation, and tracks them in shared form state. Each device has a menu
' handler that checks flags such as CheetahOn and the device's own On flag, then a ConnectTo
' helper that creates the automation object, resolves a reference with GetVIReference and performs
' a handshake on its "Connected?" control. Every successful connect and disconnect adjusts the
' shared counter NbExtConnections, which drives the ExternalConnect indicator, TimeStampLbl and
' ExternalTimer. The button box is also counted in NbPolledDevices, which keeps ExtDevicePollTimer
' running. Its messages reach SessionNote through AppendBBoxMessage, both at connect time and on
' each poll tick. Errors are caught with On Error GoTo and shown in a message box, and state
' already changed before the failure is not undone.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Management

Partial Class RecordingSession
    Inherits System.Windows.Forms.Form

#Region " \/\/\/\/\/\/ Experimental Frame - Form Codes - Not to be interfered with \/\/\/\/\/\/ "

#Region " Video Record Option "

    ''' <summary>
    ''' Disconnects every video recorder whose flag is set, in the order single, dual, triple, so
    ''' one click can release up to three connections. Each branch lowers NbExtConnections by one.
    ''' For example, with the single and triple recorders plus a button box connected, the count
    ''' goes 3 → 2 → 1, and the indicator stays green because it turns orange only at zero or below.
    ''' </summary>
    Private Sub DisconnectFromVideoRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisconnectFromVideoRecordToolStripMenuItem.Click
        On Error GoTo ConnectVideoRecDisErr
        '
        '   Call to disconnect any / all video record ActiveX exe connected
        '

        If VideoRecordOn Then
            '
            'Disconnect the regular VideoRecord
            '
            NbExtConnections -= 1
            If NbExtConnections <= 0 Then
                ExternalConnect.BackColor = Color.Orange
                TimeStampLbl.Visible = False
                ExternalTimer.Enabled = False
            End If
            ExternalConnect.Text = NbExtConnections
            ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.Disconnected
            VideoRecordOn = False
            ' The flag and counter are already updated when this COM call runs. If it raises an
            ' error, control jumps to the message below with the recorder marked off locally,
            ' while its Connected? control may still read 1.
            VRvi.SetControlValue("Connected?", 0)
        End If

        ' The dual and triple branches repeat the same steps, each writing 0 to its own reference
        ' and clearing its own flag.
        If DualVideoRecordOn Then
            '
            'Disconnect the Dual VideoRecord
            '
            NbExtConnections -= 1
            If NbExtConnections <= 0 Then
                ExternalConnect.BackColor = Color.Orange
                TimeStampLbl.Visible = False
                ExternalTimer.Enabled = False
            End If
            ExternalConnect.Text = NbExtConnections
            ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.Disconnected
            DualVideoRecordOn = False
            DVRvi.SetControlValue("Connected?", 0)
        End If

        If TripleVideoRecordOn Then
            '
            'Disconnect the Triple VideoRecord
            '
            NbExtConnections -= 1
            If NbExtConnections <= 0 Then
                ExternalConnect.BackColor = Color.Orange
                TimeStampLbl.Visible = False
                ExternalTimer.Enabled = False
            End If
            ExternalConnect.Text = NbExtConnections
            ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.Disconnected
            TripleVideoRecordOn = False
            TVRvi.SetControlValue("Connected?", 0)
        End If
        Exit Sub

ConnectVideoRecDisErr:
        MsgBox("VideoRecord Disconnection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "VideoRecord Path: " + MELDALIXVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Handshake for the single recorder: creates the automation object, resolves the reference
    ''' from the application directory plus viSubPath, then reads Connected?. A reply of 0 means the
    ''' recorder is free, so flags, counter and indicator are updated and Connected? is set to 1,
    ''' which makes a second attempt see it as taken. Any nonzero reply, such as a 1 left by an
    ''' earlier session that never disconnected, only shows the already-connected message and
    ''' changes nothing.
    ''' </summary>
    Private Sub ConnectToVideoRec(ByVal LVApplication As String, ByVal viSubPath As String)
        Dim Reply As Integer
        '
        ' Set to the calling event procedure the .exe
        ' Must be installed (or at least the error recovery will work)
        '
        On Error GoTo ConnectVideoRecErr

        ' lvapp and viPath are not declared locally, so they are shared with the other device
        ' helpers and each connect replaces the previous object and path.
        lvapp = CreateObject("VideoRecord.Application")
        viPath = lvapp.ApplicationDirectory + viSubPath
        VRvi = lvapp.GetVIReference(viPath)
        '
        ' Checks if already connected (or one day disconnected & reconnected)
        '
        Reply = VRvi.GetControlValue("Connected?")
        '
        ' INITIALIZES THE VideoRecord
        '
        If Reply = 0 Then
            VideoRecordOn = True
            TimeStampLbl.Visible = True
            ExternalTimer.Enabled = True
            ' The counter rises only on the reply-0 path, which keeps it paired with the single
            ' decrement in the disconnect handler.
            NbExtConnections += 1
            ExternalConnect.BackColor = Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.connected
            VRvi.SetControlValue("Connected?", 1)
        Else
            MsgBox("VideoRecord is already connected...")
        End If

        Exit Sub

ConnectVideoRecErr:
        ' Reached on any failure from object creation through the handshake. Flags or counters set
        ' before the failing call keep their values.
        MsgBox("VideoRecord Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "VideoRecord Path: " + MELDALIXVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

#End Region

#Region " Dual VideoRecord Option "

    ''' <summary>
    ''' Entry point for the dual recorder: refused while CheetahOn is set, and does nothing when
    ''' DualVideoRecordOn is already set, so repeated clicks do not raise the counter twice.
    ''' </summary>
    Private Sub DualCameraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DualCameraToolStripMenuItem.Click
        On Error GoTo ConnectDualVideoRecErr
        Dim ConnecID As Guid

        '
        ' Connects the Dual Video Record when the menu option is selected.
        '
        If Not CheetahOn Then
            If Not DualVideoRecordOn Then
                ' The instance is created from this registered class ID and cast to
                ' DualVideoRecord.Application. A failure here, for example an unregistered
                ' component, lands in this handler's error message. Failures inside
                ' ConnectToDualVideoRec are reported by that method's own handler instead.
                ConnecID = New Guid("614C0D5B-C826-41B1-87A9-F3F5D38F3981")
                ' Exists in Windows7 since DualVideoRecord.dll is registered (was done at installation with command) in Windows\SysWOW64
                ' Command issued from LabBook install directory: Regsvr32 DualVideoRecord.dll
                lvapp = CType(Activator.CreateInstance(Marshal.GetTypeFromCLSID(ConnecID)), DualVideoRecord.Application)
                Dim ExState As DualVideoRecord.ExecStateEnum
                DVRExecState = ExState
                ' ConnectToDualVideoRec reassigns lvapp with CreateObject on its own ProgID, so
                ' the instance created above is replaced during this call.
                ConnectToDualVideoRec("DualVideoRecord.Application", MELDALIXDualVideoRecordPath)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub

ConnectDualVideoRecErr:
        MsgBox("DualVideoRecord Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "DualVideoRecord Path: " + MELDALIXDualVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Same handshake as ConnectToVideoRec, but it stores the reference in DVRvi and sets
    ''' DualVideoRecordOn. The shared disconnect handler relies on both of these to release the dual
    ''' recorder.
    ''' </summary>
    Private Sub ConnectToDualVideoRec(ByVal LVApplication As String, ByVal viSubPath As String)
        Dim Reply As Integer
        '
        ' Set to the calling event procedure the .exe
        ' Must be installed (or at least the error recovery will work)
        '
        On Error GoTo ConnectDualVideoRecErr

        lvapp = CreateObject("DualVideoRecord.Application")
        viPath = lvapp.ApplicationDirectory + viSubPath
        DVRvi = lvapp.GetVIReference(viPath)
        '
        ' Checks if already connected (or one day disconnected & reconnected)
        '
        Reply = DVRvi.GetControlValue("Connected?")
        '
        ' INITIALIZES THE DualVideoRecord
        '
        If Reply = 0 Then
            DualVideoRecordOn = True
            TimeStampLbl.Visible = True
            ExternalTimer.Enabled = True
            NbExtConnections += 1
            ExternalConnect.BackColor = Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ' The image changed here belongs to the single recorder's menu item, which the
            ' disconnect handler resets for every recorder.
            ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.connected
            DVRvi.SetControlValue("Connected?", 1)
        Else
            MsgBox("DualVideoRecord is already connected...")
        End If

        Exit Sub

ConnectDualVideoRecErr:
        MsgBox("DualVideoRecord Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "DualVideoRecord Path: " + MELDALIXDualVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

#End Region

#Region " Triple VideoRecord Option "

    ''' <summary>
    ''' Mirrors the dual handler for the triple recorder, with its own class ID, TVRExecState and a
    ''' guard on TripleVideoRecordOn.
    ''' </summary>
    Private Sub TripleCamerasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TripleCamerasToolStripMenuItem.Click
        On Error GoTo ConnectTripleVideoRecErr
        Dim ConnecID As Guid

        '
        ' Connects the Triple Video Record when the menu option is selected.
        '
        If Not CheetahOn Then
            If Not TripleVideoRecordOn Then
                ConnecID = New Guid("389E3E28-D8FE-4711-8967-F0C606CC6CC9")
                lvapp = CType(Activator.CreateInstance(Marshal.GetTypeFromCLSID(ConnecID)), TripleVideoRecord.Application)
                Dim ExState As TripleVideoRecord.ExecStateEnum
                TVRExecState = ExState
                ConnectToTripleVideoRec("TripleVideoRecord.Application", MELDALIXTripleVideoRecordPath)
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub

ConnectTripleVideoRecErr:
        MsgBox("TripleVideoRecord Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "TripleVideoRecord Path: " + MELDALIXTripleVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Handshake as in ConnectToDualVideoRec, storing the reference in TVRvi, which the disconnect
    ''' handler later uses to write Connected? back to 0.
    ''' </summary>
    Private Sub ConnectToTripleVideoRec(ByVal LVApplication As String, ByVal viSubPath As String)
        Dim Reply As Integer
        '
        ' Set to the calling event procedure the .exe
        ' Must be installed (or at least the error recovery will work)
        '
        On Error GoTo ConnectTripleVideoRecErr

        lvapp = CreateObject("TripleVideoRecord.Application")
        viPath = lvapp.ApplicationDirectory + viSubPath
        TVRvi = lvapp.GetVIReference(viPath)
        '
        ' Checks if already connected (or one day disconnected & reconnected)
        '
        Reply = TVRvi.GetControlValue("Connected?")
        '
        ' INITIALIZES THE TripleVideoRecord
        '
        If Reply = 0 Then
            TripleVideoRecordOn = True
            TimeStampLbl.Visible = True
            ExternalTimer.Enabled = True
            NbExtConnections += 1
            ExternalConnect.BackColor = Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.connected
            TVRvi.SetControlValue("Connected?", 1)
        Else
            MsgBox("TripleVideoRecord is already connected...")
        End If

        Exit Sub

ConnectTripleVideoRecErr:
        MsgBox("TripleVideoRecord Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "TripleVideoRecord Path: " + MELDALIXTripleVideoRecordPath, ErrorMsgBoxStyle)
    End Sub

#End Region

#Region " Deuteron Option "
    ''' <summary>
    ''' Toggles the logger connection. When DeuteronOn is clear it calls DeutConnect, and only a
    ''' result of 0 counts as success; any other result shows a warning and leaves every flag and
    ''' counter untouched. When DeuteronOn is set, the click disconnects instead. Both directions
    ''' are blocked while CheetahOn is set.
    ''' </summary>
    Private Sub ConnectToDeuteronToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToDeuteronToolStripMenuItem.Click
        On Error GoTo DeutError
        Dim DeutResult As Integer
        '
        ' Connects to the Deuteron (if not Connected), otherwise disconnects
        '
        If Not CheetahOn Then
            If Not DeuteronOn Then
                DeutResult = DeutConnect()
                If DeutResult = 0 Then
                    DeuteronOn = True
                    TimeStampLbl.Visible = True
                    ExternalTimer.Enabled = True
                    NbExtConnections += 1
                    ExternalConnect.Text = NbExtConnections
                    ExternalConnect.BackColor = Color.LightGreen
                    ConnectToDeuteronToolStripMenuItem.Image = My.Resources.connected
                    ' Runs only on the success path, after local state already marks the logger as
                    ' connected.
                    DeutExec(402)
                    DeutResult = DeutSendComment("--> Connected to LabBook <--")
                Else
                    MsgBox("Could not connect: Make sure the logger software and hardware are BOTH running", WarningMsgBoxStyle)
                    Exit Sub
                End If
            Else
                ' Disconnection
                '
                DeuteronOn = False
                ' The flag is cleared and the counter lowered before the closing comment is sent,
                ' so the disconnect takes effect locally even if that call fails and the error
                ' handler runs.
                NbExtConnections -= 1
                ExternalConnect.Text = NbExtConnections
                If NbExtConnections <= 0 Then
                    ExternalConnect.BackColor = Color.Orange
                    TimeStampLbl.Visible = False
                    ExternalTimer.Enabled = False
                End If
                ConnectToDeuteronToolStripMenuItem.Image = My.Resources.Disconnected
                DeutResult = DeutSendComment("--> DisConnected from LabBook <--")
            End If
        Else
            MsgBox(" ... Already connected to Cheetah ...", WarningMsgBoxStyle)
        End If
        Exit Sub

DeutError:
        MsgBox("Deuteron Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Writes the logger status into the notes only while DeuteronOn is set; otherwise the click
    ''' does nothing.
    ''' </summary>
    Private Sub GetStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetStatusToolStripMenuItem.Click
        If DeuteronOn Then
            Dim DeutResult As Integer
            Dim txt, myStr As String
            DeutResult = DeutExec(405)
            '
            ' reads from LoggerProText the current Status (Recording / Paused)
            '
            DeutResult = DeutGetString(201, DeutStr)
            ' DeutGetString fills the shared byte buffer DeutStr. On a result of 0 its bytes are
            ' decoded as ASCII; on any other result a fixed error text is used instead, so a line
            ' is appended either way.
            If DeutResult = 0 Then
                txt = System.Text.Encoding.ASCII.GetString(DeutStr)
            Else
                txt = "Error Communicating with Deuteron"
            End If
            ' The line starts with a newline and the time text from GetTime(False), the same
            ' layout AppendBBoxMessage uses.
            myStr = Environment.NewLine & GetTime(False) & " >> " & txt
            SessionNote.AppendText(myStr)
            ' Moving the caret to the end before ScrollToCaret keeps the newest line in view.
            SessionNote.SelectionStart = SessionNote.Text.Length
            SessionNote.ScrollToCaret()
        End If
    End Sub

#End Region

#Region " Sound Player Option "

    ''' <summary>
    ''' Chooses the sound player variant by priority: TrackerOn wins over EmpathyOn, and the
    ''' standalone player is used only when neither is set. Each branch presets SndPvi, but
    ''' ConnectToSoundPlayer replaces it with the reference it resolves. A click while SoundPlayerOn
    ''' is set disconnects instead.
    ''' </summary>
    Private Sub ConnectToSoundPlayerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToSoundPlayerToolStripMenuItem.Click
        On Error GoTo ConnectSoundPlayerErr
        Dim ConnecID As Guid
        '
        ' Control Calling to SoundPlayer according the current configuration
        '

        If Not SoundPlayerOn Then
            '
            ' Connecting / Connected to Tracker Only
            '
            If TrackerOn Then
                ConnecID = New Guid("6A993C5A-4C0E-4716-A8DE-C5AB78E4DB5C")
                lvapp = CType(Activator.CreateInstance(Marshal.GetTypeFromCLSID(ConnecID)), TrackerSound.Application)
                Dim ExState As TrackerSound.ExecStateEnum
                SndPExecState = ExState
                ' Connect to the SoundPlayer GUI <-> Tracker+Sound
                SndPvi = SndPTandSvi
                ' ConnectToSoundPlayer creates its own object from the ProgID passed here,
                ' replacing the instance just created from the class ID.
                ConnectToSoundPlayer("TSP.Application", MELDALIXSndPlayerTandSPath)
            Else
                '
                ' Connecting / Connected to Empathy Only
                '
                If EmpathyOn Then
                    ' Connect to the SoundPlayer GUI <-> EmpathyBox
                    ConnecID = New Guid("381EA5FA-350C-4D67-8159-8CD27D026F2C")
                    lvapp = CType(Activator.CreateInstance(Marshal.GetTypeFromCLSID(ConnecID)), EmpathyBox.Application)
                    Dim EpState As EmpathyBox.ExecStateEnum
                    SndPExecState = EpState
                    SndPvi = SndPEPBoxvi
                    ConnectToSoundPlayer("EmpathyBox.Application", MELDALIXSndPlayerEPBoxPath)
                Else
                    '
                    ' Connecting / Connected to Sound Player Only
                    '
                    SndPvi = SndPAlonevi
                    ' Connect to the SoundPlayer GUI Only
                    ConnectToSoundPlayer("SoundPlayer.Application", MELDALIXSndPlayerPath)
                End If
            End If
        Else
            ' Disconnect
            '
            NbExtConnections -= 1
            ' The sound player never enables TimeStampLbl or ExternalTimer, so its disconnect only
            ' recolours the indicator.
            If NbExtConnections <= 0 Then
                ExternalConnect.BackColor = Color.Orange
            End If
            ExternalConnect.Text = NbExtConnections
            ConnectToSoundPlayerToolStripMenuItem.Image = My.Resources.Disconnected
            SoundPlayerOn = False
            ' SndPvi still holds the reference resolved at connect time, so the reset of
            ' Connected? goes to whichever variant was connected.
            SndPvi.SetControlValue("Connected?", 0)
            SoundPlayerInteractionWindow.Close()
        End If
        Exit Sub

ConnectSoundPlayerErr:
        MsgBox("SoundPlayer Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "SoundPlayer Path: " + MELDALIXSndPlayerPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' This helper creates the object from the LVApplication ProgID it is given, so one method
    ''' serves all three variants. On reply 0 it also opens SoundPlayerInteractionWindow, which the
    ''' disconnect branch closes.
    ''' </summary>
    Private Sub ConnectToSoundPlayer(ByVal LVApplication As String, ByVal viSubPath As String)
        Dim Reply As Integer
        '
        ' Set to the calling event procedure the .exe
        ' Must be installed (or at least the error recovery will work)
        '
        On Error GoTo ConnectSoundPlayerErr

        lvapp = CreateObject(LVApplication)
        viPath = lvapp.ApplicationDirectory + viSubPath
        SndPvi = lvapp.GetVIReference(viPath)
        '
        ' Checks if already connected (or one day disconnected & reconnected)
        '
        Reply = SndPvi.GetControlValue("Connected?")
        '
        ' INITIALIZES THE SoundPlayer
        '
        If Reply = 0 Then
            SoundPlayerOn = True
            NbExtConnections += 1
            ExternalConnect.BackColor = Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ConnectToSoundPlayerToolStripMenuItem.Image = My.Resources.connected
            SndPvi.SetControlValue("Connected?", 1)
            SoundPlayerInteractionWindow.Show()
        Else
            MsgBox("The SoundPlayer is already connected...")
        End If

        Exit Sub

ConnectSoundPlayerErr:
        ' viPath holds the last path assigned. If CreateObject failed, it is still the path from
        ' the previous connect of any device.
        MsgBox("SoundPlayer Connection Error: " + CStr(Err.Number) + vbCrLf + "Path:" + viPath + vbCrLf + "Description: " + Err.Description, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Reopens the interaction window only while connected; otherwise the click is ignored.
    ''' </summary>
    Private Sub SoundPlayerInteractionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundPlayerInteractionToolStripMenuItem.Click
        If SoundPlayerOn Then
            SoundPlayerInteractionWindow.Show()
        End If
    End Sub
#End Region

#Region " Button Box Option "

    '
    ' Button Box is a Deuteron to get subject's responses at the application level or automatic button presses from paradigms
    ' It uses the Deuteron at the software level NOTE: no logging is performed using Deuteron
    '
    Private Sub ConnectToButtonBoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToButtonBoxToolStripMenuItem.Click
        On Error GoTo ConnectButtonBoxErr

        ' Connects when BBoxOn is clear; otherwise it disconnects, lowering both NbExtConnections
        ' and NbPolledDevices. The timestamp and ExternalTimer stop only when no external
        ' connection remains, and ExtDevicePollTimer stops only when no polled device remains.
        ' With only the button box connected, both counts go from 1 to 0 and everything stops.
        If Not BBoxOn Then
            ConnectToButtonBox("BBox.Application", CENLBBoxPath)
        Else
            ' Disconnection (could be either because of a really disconnection or T Code)
            NbExtConnections -= 1
            NbPolledDevices -= 1
            If NbExtConnections <= 0 Then
                ExternalConnect.BackColor = Color.Orange
                TimeStampLbl.Visible = False
                ExternalTimer.Enabled = False
            End If
            ExternalConnect.Text = NbExtConnections
            ConnectToButtonBoxToolStripMenuItem.Image = My.Resources.Disconnected
            BBoxOn = False
            ' Connected? is reset only after local state is cleared. If this call fails, BBoxOn is
            ' already False and the window close and timer check below are skipped.
            BBoxvi.SetControlValue("Connected?", 0)
            BBoxInteractionWindow.Close()
            If NbPolledDevices <= 0 Then
                ExtDevicePollTimer.Enabled = False
            End If
        End If
        Exit Sub

ConnectButtonBoxErr:
        MsgBox("ButtonBox Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "ButtonBox Path: " + CENLBBoxPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Handshake like ConnectToSoundPlayer, which also raises NbPolledDevices and starts
    ''' ExtDevicePollTimer so the tick handler begins reading messages.
    ''' </summary>
    Private Sub ConnectToButtonBox(ByVal LVApplication As String, ByVal viSubPath As String)
        Dim Reply As Integer
        '
        ' Set to the calling event procedure the .exe
        ' Must be installed (or at least the error recovery will work)
        '
        On Error GoTo ConnectButtonBoxErr

        lvapp = CreateObject(LVApplication)
        viPath = lvapp.ApplicationDirectory + viSubPath
        BBoxvi = lvapp.GetVIReference(viPath)
        '
        ' Checks if already connected (or one day disconnected & reconnected)
        '
        Reply = BBoxvi.GetControlValue("Connected?")
        '
        ' INITIALIZES THE ButtonBox
        '
        If Reply = 0 Then
            BBoxOn = True
            TimeStampLbl.Visible = True
            ExternalTimer.Enabled = True
            NbExtConnections += 1
            NbPolledDevices += 1

            ExternalConnect.BackColor = Color.LightGreen
            ExternalConnect.Text = NbExtConnections
            ConnectToButtonBoxToolStripMenuItem.Image = My.Resources.connected
            BBoxvi.SetControlValue("Connected?", 1)
            '
            ' Check if the ButtonBox has posted something to add to the session notes then add it (& empty BBoxvi.LastLabBookMessage)
            '
            Dim ZorroMsg As String = BBoxvi.GetControlValue("LastLabBookMessage")
            ' A message is consumed only when it is non-empty and a notebook file name is set;
            ' otherwise it stays on the device for a later poll tick. Clearing LastLabBookMessage
            ' after appending keeps the same text from being added twice.
            If ZorroMsg <> "" And NoteBook_FileName <> "" Then
                AppendBBoxMessage(" ->BtnBoxIni: ", ZorroMsg)
                BBoxvi.SetControlValue("LastLabBookMessage", "")
            End If
            ' The poll timer starts after this first read, so a message already waiting at connect
            ' time is tagged BtnBoxIni rather than BtnBox.
            ExtDevicePollTimer.Enabled = True
            BBoxInteractionWindow.Show()
        Else
            MsgBox("The ButtonBox is already connected...")
        End If

        Exit Sub

ConnectButtonBoxErr:
        MsgBox("ButtonBox Connection Error: " + CStr(Err.Number) + vbCrLf + "Description: " + Err.Description + vbCrLf + "ButtonBox Path: " + CENLBBoxPath, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Puts a message of the button box into the session notes, after the time.
    ''' </summary>
    Public Sub AppendBBoxMessage(ByVal Prefix As String, ByVal ZorroMsg As String)
        Dim TimeMark As String
        TimeMark = GetTime(False)
        ' Builds newline, time text, Prefix, then the message; for example, the prefix " ->BtnBox:
        ' " gives a line of the time followed by " ->BtnBox: " and the message.
        Dim myStr As String = Environment.NewLine + TimeMark + Prefix + ZorroMsg
        SessionNote.AppendText(myStr)
        SessionNote.SelectionStart = SessionNote.Text.Length
        SessionNote.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Polls the connected button box as ConnectToButtonBox does: a message it has posted goes into
    ''' the notes, then is cleared on the device.
    ''' </summary>
    Private Sub ExtDevicePollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtDevicePollTimer.Tick
        ' The timer is stopped by the count in NbPolledDevices, not by BBoxOn, so this guard skips
        ' reading BBoxvi whenever the box is off.
        If BBoxOn Then
            Dim ZorroMsg As String = BBoxvi.GetControlValue("LastLabBookMessage")
            ' Same rule as at connect time: with no notebook file name the message is left on the
            ' device and read again on every tick until it can be appended.
            If ZorroMsg <> "" And NoteBook_FileName <> "" Then
                AppendBBoxMessage(" ->BtnBox: ", ZorroMsg)
                BBoxvi.SetControlValue("LastLabBookMessage", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the interaction window again after it has been closed, but only while BBoxOn is set.
    ''' </summary>
    Private Sub ButtonBoxInteractionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBoxInteractionToolStripMenuItem.Click
        If BBoxOn Then
            BBoxInteractionWindow.Show()
        End If
    End Sub
#End Region

#End Region

End Class
