' Provides a window that works with an external tracker through TrackVi. It loads camera presets
' and timing from an ini file, writes room-lighting camera settings, copies tracker file names and
' parameters into the recording session note, and plots tracked positions. Load sets built-in
' defaults and lets ReadIniFile override them. It then starts the connection-check timer and
' prepares the QuickView bitmap and its image-to-picture scale factors. TrackPlotTimer polls PosX
' and PosY and paints dots into the bitmap, while TrackConnectionCheckTimer stamps sync events
' during saving and raises warnings; both act only while TrackerOn is set and ExecState is
' positive.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports Microsoft.VisualBasic.FileIO

Public Class TrackerInteractionWindow

    ''' <summary>
    ''' Declared without a type, it holds whatever the tracker returns for "Attribute Array". It is
    ''' later handed to SetCamValue, which takes it as the string array of attribute labels that
    ''' FindAttribute searches.
    ''' </summary>
    Dim CamAttributes
    ''' <summary>
    ''' Dark and bright room presets. A value of -1 read from the ini file makes the matching room
    ''' handler skip that attribute instead of writing it.
    ''' </summary>
    Private DarkGain As Integer
    Private DarkBrightness As Integer
    Private DarkShutter As Integer


    Private BrightGain As Integer
    Private BrightBrightness As Integer
    Private BrightShutter As Integer
    ''' <summary>
    ''' Pause in milliseconds after each write in SetCamValue. With the default 250, one attribute
    ''' costs 750 ms, and the window does not respond during that time.
    ''' </summary>
    Private ComDelayTime As Integer
    ''' <summary>
    ''' Read from the ini "enable" line; when False, Load closes the window.
    ''' </summary>
    Private Enable As Boolean


    ''' <summary>
    ''' Minutes become timer milliseconds as minutes * 60 * 1000, so 3 gives 180000.
    ''' </summary>
    Private Const MINCHECK = 3              ' *** in minutes. Any other unit for the minimum time interval must be declared in Ms.
    Private Const MAXCHECK = 60             ' *** in minutes. Any other unit for the maximum time interval must be declared in Ms
    ' ####################  WINDOWS API CALL  ######################
    Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    '#########################################################

    Private g As Graphics
    ''' <summary>
    ''' One brush per colour choice. TrackPlotTimer_Tick picks the brush from whichever of ColBlk,
    ''' ColR or ColG is checked, and draws nothing if none is.
    ''' </summary>
    Private SBBrush As New SolidBrush(Color.Black)
    Private SRBrush As New SolidBrush(Color.Red)
    Private SGBrush As New SolidBrush(Color.LightGreen)
    Private BPen As New Pen(Color.Black)
    Private GPen As New Pen(Color.Green)
    Private RPen As New Pen(Color.Red)
    Private RegFont As New Font("Times New Roman", 12, FontStyle.Bold, GraphicsUnit.Pixel)
    Private SmallFont As New Font("Arial", 9, FontStyle.Italic, GraphicsUnit.Pixel)
    ''' <summary>
    ''' Backing image for QuickView. Dots accumulate in it across ticks until ClearQuickView blanks
    ''' it or a resize replaces it, and g always draws into it.
    ''' </summary>
    Private bm As Bitmap
    ''' <summary>
    ''' Picture pixels per tracker image pixel. For example, a 320-wide QuickView over a 640-wide
    ''' image gives 0.5; the value is recomputed on each resize.
    ''' </summary>
    Private Xfact As Double
    Private Yfact As Double
    Private ImWidth, ImHeight As Double
    ''' <summary>
    ''' Size at the last applied resize, so each ResizeEnd scales by the ratio to the previous size
    ''' rather than to the original one.
    ''' </summary>
    Private WinHeight, WinWidth As Double        ' for ResizeEvent

    Private Sub TrackerInteractionWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ********** First reading the associated Ini File *************
        ' Defaults:
        DarkGain = 20
        DarkBrightness = 200
        DarkShutter = 2000

        BrightGain = 10
        BrightBrightness = 100
        BrightShutter = 1000
        ComDelayTime = 250
        Enable = True
        ' The ini file is located under UserPath through GetFileLocation and read before any
        ' preset is used, so its values replace the defaults set just above.
        Dim IniFilename As String = GetFileLocation(UserPath & "\TrackerInteraction.ini", True)
        ReadIniFile(IniFilename)
        If Enable Then
            IniFile.Text = IniFilename
            InteractionToolTip.SetToolTip(IniFile, IniFilename)
            ' 2) now continue...
            CamAttributes = TrackVi.GetControlValue("Attribute Array")
            TrackVi.CenterFrontPanel()
            ' AutoTestTrackConnectionTime is in minutes and may already have been set by the ini
            ' "trackerchecktime" line; 10 minutes gives 600000 ms. Setting CheckInterval.Value
            ' next goes through CheckInterval_ValueChanged, which bounds it again.
            TrackConnectionCheckTimer.Interval = AutoTestTrackConnectionTime * 60 * 1000
            CheckInterval.Value = AutoTestTrackConnectionTime
            TrackConnectionCheckTimer.Enabled = True
            ' All warning categories start switched on, and the user can untick a box to silence a
            ' single check.
            DoTrackerWarning = True
            CheetahCheckBox.Checked = True
            SaveBox.Checked = True
            SyncBox.Checked = True
            TrackStuck.Checked = True
            AutoCheckBox.Enabled = True
        Else
            ' Reached when the ini file set enable to false.
            Me.Close()
        End If


        ' ######################### Initialization of the DataDrawing for QuickView ##########################################
        g = QuickView.CreateGraphics
        bm = New Bitmap(QuickView.Width, QuickView.Height)                      ' new Bitmap must be create everytime the window is REsized
        ' Replaces the CreateGraphics result from the line before, so all drawing goes into the
        ' bitmap, which is shown by assigning it to QuickView.Image.
        g = Graphics.FromImage(bm)
        BPen.Width = 13
        GPen.Width = 13
        TrackPlotTimer.Enabled = False
        ' Plot polling starts stopped at 500 ms and runs only once PlotTrack is checked.
        TrackPlotTimer.Interval = 500
        PlotFrequency.Value = TrackPlotTimer.Interval
        DotSize.Value = 12
        ColBlk.Checked = True
        PlotTrack.Checked = False
        g.Clear(Color.White)
        QuickView.Image = bm

        ' ############ NOW GETTING THE IMAGE SIZE AS FETCHED BY THE ZTRACKER ###########################################################
        Try
            ' The tracker's image size sets the scale from tracker coordinates to QuickView
            ' pixels. A failure only shows a message, and loading continues.
            ImWidth = CSng(TrackVi.GetControlValue("ImWidth"))
            ImHeight = CSng(TrackVi.GetControlValue("ImHeight"))
        Catch ex As Exception
            MsgBox("Error getting Image size from the Tracker. " & Environment.NewLine & ex.Message & Environment.NewLine, ErrorMsgBoxStyle)
        End Try
        Xfact = QuickView.Width / ImWidth
        Yfact = QuickView.Height / ImHeight
        ' ########## Getting initial Window dimension ##############
        WinHeight = Me.Height
        WinWidth = Me.Width
        ' ##################################################################################################################

    End Sub
    '  #############   AUTO OBJECT RESIZE METHOD ##############
    Private Sub TrackerInteractionWindow_ResizeEnd(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.ResizeEnd
        Dim NewHeight As Double = Me.Height
        Dim NewWidth As Double = Me.Width
        ' Ratio of the new size to the last one. For example, a width change from 800 to 1000
        ' gives 1.25, so a control at X 40 and 100 wide moves to 50 and becomes 125 wide.
        Dim FactorHeight As Double = NewHeight / WinHeight
        Dim FactorWidth As Double = NewWidth / WinWidth

        Dim Cntrl As Control

        ' Rescaling happens only when at least one dimension really changed.
        If FactorHeight <> 1 Or FactorWidth <> 1 Then
            ' the form has been resized
            For Each Cntrl In Me.Controls
                Cntrl.Location = New Point(Cntrl.Location.X * FactorWidth, Cntrl.Location.Y * FactorHeight)
                Cntrl.Size = New Size(Cntrl.Size.Width * FactorWidth, Cntrl.Size.Height * FactorHeight)
                ' Top-level fonts scale by the width factor only, so 1.25 turns a 10 pt font into
                ' 12.5 pt.
                Cntrl.Font = New Font(Cntrl.Font.OriginalFontName, CSng(FactorWidth * Cntrl.Font.SizeInPoints), Cntrl.Font.Style)
                ' Special for Panel Control
                If TypeOf Cntrl Is Panel Then
                    For Each ctrl In Cntrl.Controls
                        ctrl.Location = New Point(ctrl.Location.X * FactorWidth, ctrl.Location.Y * FactorHeight)
                        ctrl.Size = New Size(ctrl.Size.Width * FactorWidth, ctrl.Size.Height * FactorHeight)
                        ctrl.Font = New Font(CStr(ctrl.Font.OriginalFontName), CSng(Math.Min(FactorHeight, FactorWidth) * ctrl.Font.SizeInPoints), CType(ctrl.Font.Style, FontStyle))
                    Next
                End If
            Next

            '....... Now re-initializing the QuickView BitMapDrawing capability
            g = QuickView.CreateGraphics
            bm = New Bitmap(QuickView.Width, QuickView.Height)                      ' new Bitmap must be create everytime the window is REsized
            g = Graphics.FromImage(bm)
            ' The fresh bitmap is blank, so earlier dots are lost, and the factors are recomputed
            ' for the new picture size.
            g.Clear(Color.White)
            Xfact = QuickView.Width / ImWidth
            Yfact = QuickView.Height / ImHeight
            QuickView.Image = bm

            ' Stored so the next resize compares against this size.
            WinHeight = NewHeight
            WinWidth = NewWidth

        End If

    End Sub
    ''' <summary>
    ''' Appends the tracker's events, data and movie file names to the session note and scrolls it
    ''' to the end. A tracker error shows a message, and nothing is appended.
    ''' </summary>
    Private Sub FileInfo_Click(sender As Object, e As EventArgs) Handles CopyFileInfos.Click
        Dim FileInfo As String
        Try
            FileInfo = Environment.NewLine
            FileInfo = FileInfo & "Events File: " & TrackVi.GetControlValue("Track Wrong File") & Environment.NewLine
            FileInfo = FileInfo & "Track Data: " & TrackVi.GetControlValue("Track Data File") & Environment.NewLine
            FileInfo = FileInfo & "Track Movie: " & TrackVi.GetControlValue("MovieFile") & Environment.NewLine
            RecordingSession.SessionNote.AppendText(FileInfo)
            ' move the caret to the end of the text
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
        Catch ex As Exception
            MsgBox("Error Obtaining File information from Tracker: " & Environment.NewLine & ex.Message & Environment.NewLine, ErrorMsgBoxStyle)
        End Try
    End Sub
    '  ############## CAmera SETTINGS FUNCTIONS  ##################
    Private Sub DarkRoom_CheckedChanged(sender As Object, e As EventArgs) Handles DarkRoom.CheckedChanged
        ' Acts only when the box becomes checked; unchecking does nothing.
        If DarkRoom.Checked Then
            If DarkGain <> -1 Then
                ' Each attribute goes through SetCamValue, which pauses three times for
                ' ComDelayTime. A full preset with the default delay therefore takes about 2.25 s.
                SetCamValue(CamAttributes, "Gain::Value", DarkGain)
            End If
            If DarkBrightness <> -1 Then
                SetCamValue(CamAttributes, "Brightness::Value", DarkBrightness)
            End If
            If DarkShutter <> -1 Then
                SetCamValue(CamAttributes, "Shutter::Value", DarkShutter)
            End If
        End If
    End Sub

    Private Sub BrightRoom_CheckedChanged(sender As Object, e As EventArgs) Handles BrightRoom.CheckedChanged
        ' Same steps as DarkRoom_CheckedChanged, but with the bright presets.
        If BrightRoom.Checked Then
            If BrightGain <> -1 Then
                SetCamValue(CamAttributes, "Gain::Value", BrightGain)
            End If
            If BrightBrightness <> -1 Then
                SetCamValue(CamAttributes, "Brightness::Value", BrightBrightness)
            End If
            If BrightShutter <> -1 Then
                SetCamValue(CamAttributes, "Shutter::Value", BrightShutter)
            End If
        End If
    End Sub
    ' ###################################################################################################
    Private Sub SetCamValue(ByVal CamAttributes As String(), ByVal Label As String, ByVal Val As Integer)
        ' This function sets the value of a particular attribute of a particular camera
        Dim Attribute As Integer
        Try
            ' The label's index in the attribute list is written as "Attribute Name", then the
            ' value as text, then Set is given 1. The pause after each write gives the tracker
            ' time to take one control before the next.
            Attribute = FindAttribute(Label, CamAttributes)
            ' FindAttribute returns -1 when nothing matches, and no write happens then; only a
            ' positive index passes this test.
            If Attribute > 0 Then           ' requires that the UseCamera value be set
                TrackVi.SetControlValue("Attribute Name", Attribute)
                Sleep(ComDelayTime)
                TrackVi.SetControlValue("Value", CStr(Val))
                Sleep(ComDelayTime)
                TrackVi.SetControlValue("Set", 1)
                Sleep(ComDelayTime)
            End If
        Catch ex As Exception
            MsgBox("Error Setting Camera Attribute Value: " & Label & " --> " & Val & Environment.NewLine & ex.Message & Environment.NewLine, ErrorMsgBoxStyle)
        End Try
    End Sub

    ' ###################################### QuickView of ZTracking Movement ###################################################
    Private Sub ClearQuickView_Click(sender As Object, e As EventArgs) Handles ClearQuickView.Click
        ' Blanks the bitmap and reassigns it, so QuickView shows the cleared image.
        g.Clear(Color.White)
        QuickView.Image = bm
    End Sub


    Private Sub PlotFrequency_ValueChanged(sender As Object, e As EventArgs) Handles PlotFrequency.ValueChanged
        ' The spin value is used directly as milliseconds.
        TrackPlotTimer.Interval = PlotFrequency.Value
    End Sub

    ''' <summary>
    ''' Reads any tracker control by name and never throws. A failure becomes a marker text, which
    ''' ZtrackerInfos_Click places in its report.
    ''' </summary>
    Private Function GetCamValue(ByVal Label As String) As String
        ' This function gets the value of a particular attribute of a particular camera
        Try
            GetCamValue = TrackVi.GetControlValue(Label)
        Catch ex As Exception       ' label Not found
            GetCamValue = " ** " & Label & " Not Found"
        End Try
    End Function

    Private Sub PlotTrack_CheckedChanged(sender As Object, e As EventArgs) Handles PlotTrack.CheckedChanged
        If PlotTrack.Checked Then
            ' first starts the timer
            TrackPlotTimer.Enabled = True
        Else
            TrackPlotTimer.Enabled = False
        End If
    End Sub

    Private Sub TrackPlotTimer_Tick(sender As Object, e As EventArgs) Handles TrackPlotTimer.Tick
        Dim Px, Py As Double
        Dim dotX, dotY As Single
        Dim PntDiam As Single
        ' Nothing is polled or drawn while TrackerOn is false or the tracker is idle.
        If TrackerOn Then
            ' Must get the Actual Values
            ' are these in absolute or relative values?
            Try
                TrackerExecState = TrackVi.ExecState
                If TrackerExecState > 0 Then    ' Tracker is currently doing SOMETHING (i.e. not idle)
                    Px = TrackVi.GetControlValue("PosX")
                    Py = TrackVi.GetControlValue("PosY")

                    Me.Px.Text = Px
                    Me.Py.Text = Py
                    ' For example, DotSize 12 gives PntDiam 13 and a 6.5-pixel circle. With Xfact
                    ' 0.5 and PosX 100, dotX = 0.5 * (100 - 3.25) = 48.375. The offset is taken in
                    ' tracker units before scaling, while the circle size is in picture pixels.
                    PntDiam = Convert.ToSingle(1 + DotSize.Value)
                    dotX = Xfact * (Px - PntDiam / 4)
                    ' Y is flipped by subtracting from QuickView.Height, so a larger tracker Y
                    ' appears higher on screen.
                    dotY = QuickView.Height - Yfact * (Py - PntDiam / 4)
                    If ColBlk.Checked Then
                        g.FillEllipse(SBBrush, dotX, dotY, PntDiam / 2, PntDiam / 2)
                    ElseIf ColR.Checked Then
                        g.FillEllipse(SRBrush, dotX, dotY, PntDiam / 2, PntDiam / 2)
                    ElseIf ColG.Checked Then
                        g.FillEllipse(SGBrush, dotX, dotY, PntDiam / 2, PntDiam / 2)
                    End If
                    ' Reassigning the image makes the picture box show the new dot.
                    QuickView.Image = bm
                End If
            Catch ex As Exception
                ' Unchecking PlotTrack stops the timer through PlotTrack_CheckedChanged, so a
                ' failure gives one message instead of one per tick.
                PlotTrack.Checked = False
                MsgBox("Error getting position information from ZTracker. " & Environment.NewLine & ex.Message & Environment.NewLine, ErrorMsgBoxStyle)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' InStr makes a label match any entry that contains it anywhere, and the first matching index
    ''' wins.
    ''' </summary>
    Private Function FindAttribute(ByVal Att As String, ByVal CamAtt As String()) As Integer
        ' Returns the index of the first camera attribute containing the label, -1 if none
        Dim Index As Integer
        For Index = 0 To CamAtt.Length - 1
            If InStr(CamAtt(Index), Att) <> 0 Then
                Return Index
            End If
        Next
        Return -1
    End Function

    Private Sub ZtrackerInfos_Click(sender As Object, e As EventArgs) Handles ZtrackerInfos.Click
        ' This routine copies the most useful tracker parameters in the session note
        Dim ParamSetting As String = ""
        Try
            ' Each value comes from GetCamValue, which returns a marker instead of throwing. A
            ' missing control therefore shows up inline, and the rest of the report still builds.
            ParamSetting = Environment.NewLine & "ZTracker Parameters:" & Environment.NewLine
            ParamSetting = ParamSetting & "Resolution: " & GetCamValue("Resolution") & Environment.NewLine
            ParamSetting = ParamSetting & "Desired FrameRate: " & GetCamValue("Desired Rate") & Environment.NewLine
            ParamSetting = ParamSetting & "Local Time: " & GetCamValue("LocalTime") & Environment.NewLine
            ParamSetting = ParamSetting & "Time Stamp: " & GetCamValue("Time Stamp") & Environment.NewLine
            ParamSetting = ParamSetting & "Cheetah Connection: " & GetCamValue("Connected?") & Environment.NewLine
            ParamSetting = ParamSetting & "Detection Radius: " & GetCamValue("Radius") & Environment.NewLine
            ParamSetting = ParamSetting & "Jump Control: " & GetCamValue("Jump Control") & Environment.NewLine
            ParamSetting = ParamSetting & "Saving?: " & GetCamValue("Save ?") & Environment.NewLine
            ParamSetting = ParamSetting & "Tracking Algorithm: " & GetCamValue("Algorithm") & Environment.NewLine
            ParamSetting = ParamSetting & "Filtering: " & GetCamValue("Filtering") & Environment.NewLine
            ParamSetting = ParamSetting & "Smoothing Kernel: " & GetCamValue("Smoothing Kernel") & Environment.NewLine
            ParamSetting = ParamSetting & "Thresholding: " & GetCamValue("Thresholding") & Environment.NewLine
            ParamSetting = ParamSetting & "Saving a Movie?: " & GetCamValue("Save Movie?") & Environment.NewLine

            RecordingSession.SessionNote.AppendText(ParamSetting)
            ' move the caret to the end of the text
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
        Catch ex As Exception
            MsgBox("Error Obtaining Parameter information from Tracker: " & Environment.NewLine & ParamSetting & Environment.NewLine & ex.Message & Environment.NewLine, ErrorMsgBoxStyle)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the presets, ComDelayTime, Enable and the check interval from a comma-separated file
    ''' in which lines starting with # are skipped. A runtime error, such as a missing field or a
    ''' non-numeric value, jumps to Readerror, which reports it and restores the defaults. A missing
    ''' file or a wrong version goes straight to Defaults.
    ''' </summary>
    Private Sub ReadIniFile(ByVal Filename As String)
        Dim TrackerKeyWord As String = String.Empty
        On Error GoTo Readerror
        If My.Computer.FileSystem.FileExists(Filename) Then
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Filename)
                MyReader.TextFieldType = FieldType.Delimited
                MyReader.SetDelimiters(",")
                MyReader.CommentTokens = New String() {"#"}
                Dim currentRow As String()
                currentRow = MyReader.ReadFields()
                ' first line must tell the version of the Ini File #
                If currentRow(0) = "TrackerIni 1.0" Then
                    While Not MyReader.EndOfData
                        currentRow = MyReader.ReadFields()
                        ' Keys are compared after lower-casing and removing spaces and
                        ' apostrophes, so "Dark Room Settings" matches "darkroomsettings". For
                        ' example, "Dark Room Settings,15,180,1500" sets gain 15, brightness 180
                        ' and shutter 1500.
                        Select Case LCase(currentRow(0)).Replace(" ", "").Replace("'", "")
                            Case "darkroomsettings"
                                DarkGain = currentRow(1)
                                DarkBrightness = currentRow(2)
                                DarkShutter = currentRow(3)
                            Case "brightroomsettings"
                                BrightGain = currentRow(1)
                                BrightBrightness = currentRow(2)
                                BrightShutter = currentRow(3)
                            Case "comdelaytime"
                                ComDelayTime = currentRow(1)
                            Case "enable"
                                ' The field is converted to Boolean, so "True" or "False" is
                                ' expected.
                                Enable = currentRow(1)
                            Case "trackerchecktime"
                                ' Bounded through CoerceInt by MINCHECK and MAXCHECK, then turned
                                ' into milliseconds; 5 gives 300000.
                                AutoTestTrackConnectionTime = CoerceInt(CInt(currentRow(1)), MINCHECK, MAXCHECK)
                                TrackConnectionCheckTimer.Interval = AutoTestTrackConnectionTime * 60 * 1000
                            Case Else
                                ' Unknown keys are collected and reported once after the loop, and
                                ' reading continues.
                                TrackerKeyWord = TrackerKeyWord & "  -  " & currentRow(0)
                        End Select
                    End While
                    If TrackerKeyWord <> String.Empty Then
                        MsgBox("TrackerInteraction: The following Ini file directive(s) were not recognized: " & TrackerKeyWord, WarningMsgBoxStyle)
                    End If
                Else
                    MsgBox("Incorrect version of the Ini file: Ignored", WarningMsgBoxStyle)
                    GoTo Defaults
                End If
            End Using
        Else
            MsgBox("The Ztracker Ini file " & Filename & " could not be found. Using default settings", WarningMsgBoxStyle)
            GoTo Defaults
        End If
        Exit Sub
Readerror:
        MsgBox("An Error occured while processing the ZTracker Initialization file. Using default settings." & Environment.NewLine & Err.Description, ErrorMsgBoxStyle)
' Reached from Readerror or directly by GoTo. The check interval is not reset here, so
' AutoTestTrackConnectionTime keeps its earlier value.
Defaults:
        'Defaults Values in Case of Errors in the Ini File.
        DarkGain = 20
        DarkBrightness = 200
        DarkShutter = 2000
        BrightGain = 10
        BrightBrightness = 100
        BrightShutter = 1000
        ComDelayTime = 250
        Enable = True
    End Sub

    '####################### AUTO CHECKING OF THE TRACKER CONNECTION  and also AUTO SYNCHRONIZATION with LabBook #####################################
    Private Sub TrackConnectionCheckTimer_Tick(sender As Object, e As EventArgs) Handles TrackConnectionCheckTimer.Tick
        ' checks for the CheetahConnection State
        On Error GoTo TimerError
        Dim CheetahDial As Boolean
        Dim RecordDial As Boolean
        Dim StuckDial As Boolean
        Dim Jump As Boolean
        Dim Sync As String

        ' Any error in this tick lands in TimerError, which turns off the warnings and this timer
        ' itself, so syncing stops too.
        If TrackerOn Then
            TrackerExecState = TrackVi.ExecState
            If TrackerExecState > 0 Then
                ' Each control value is converted to Boolean.
                CheetahDial = TrackVi.GetControlValue("Connected?")
                RecordDial = TrackVi.GetControlValue("Save ?")
                StuckDial = TrackVi.GetControlValue("Stuck?")
                ' first peform the Sync Capability
                If RecordDial And SyncBox.Checked Then          ' only if recording --> saves session Processing time
                    ' The sync event is the session time with its last character dropped and
                    ' spaces turned into underscores. It is written to "Event to record:" and then
                    ' committed with 1, on every tick while the tracker saves and SyncBox is
                    ' checked, whatever DoTrackerWarning says.
                    Sync = "LBSync: " & RecordingSession.GetTime(False).Substring(0, RecordingSession.GetTime(False).Length - 1)
                    TrackVi.SetControlValue("Event to record:", Replace(Sync, " ", "_"))
                    TrackVi.SetControlValue("Commit?", 1)
                End If
                ' then perform the Warning part
                Dim WarningFlag As Boolean
                Dim WarningText As String
                If DoTrackerWarning Then
                    WarningFlag = False
                    WarningText = "Tracker Connection Warning:" & Environment.NewLine
                    ' Each enabled check that fails adds a line, and WarningFlag records whether
                    ' any did.
                    If Not RecordDial And SaveBox.Checked Then
                        WarningText = WarningText & "--> Save Status= " & RecordDial & "." & Environment.NewLine
                        WarningFlag = True
                    End If
                    If Not CheetahDial And CheetahCheckBox.Checked Then
                        WarningText = WarningText & "--> Cheetah Connection= " & CheetahDial & "." & Environment.NewLine
                        WarningFlag = True
                    End If
                    If StuckDial And TrackStuck.Checked Then
                        ' When the tracker is stuck and Jump Control is on, it is switched off
                        ' and, after a 2 s pause that blocks the window, switched back on. If it
                        ' was off, it is left off and only reported.
                        Jump = TrackVi.GetControlValue("Jump Control")
                        WarningText = WarningText & "--> Tracker Stuck?= " & StuckDial & "."
                        If Jump Then
                            TrackVi.SetControlValue("Jump Control", False)
                            Sleep(2000)
                            TrackVi.SetControlValue("Jump Control", True)
                            WarningText = WarningText & "Flipped Jump Control."
                        Else
                            WarningText = WarningText & "Jump Control was OFF."
                        End If
                        WarningText = WarningText & Environment.NewLine
                        WarningFlag = True
                    End If
                    ' Only Give a popup warning when requested
                    If WarningFlag Then
                        WarningText = WarningText & Environment.NewLine & Environment.NewLine & _
                            "................. Disable This Warning?"
                        Dim dlgrslt As MsgBoxResult = MsgBox(WarningText, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.MsgBoxSetForeground, _
                                                   "...Tracker Check Warning...")
                        ' Yes turns off the warnings and AutoCheckBox. The timer keeps running, so
                        ' syncing goes on.
                        If dlgrslt = MsgBoxResult.Yes Then
                            DoTrackerWarning = False
                            Me.AutoCheckBox.Enabled = False
                        End If
                    End If
                End If
            End If
        End If
        Exit Sub
TimerError:
        DoTrackerWarning = False
        TrackConnectionCheckTimer.Enabled = False
        MsgBox("An Error occured while performing the Automatic Tracker Checking. Disabling the autocheck." & Environment.NewLine & Err.Description, ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' The entered value is bounded, written back and applied to the timer. If writing back
    ''' re-raises this event, the second pass sees an in-range value and changes nothing more.
    ''' </summary>
    Private Sub CheckInterval_ValueChanged(sender As Object, e As EventArgs) Handles CheckInterval.ValueChanged
        AutoTestTrackConnectionTime = CoerceInt(Convert.ToInt32(CheckInterval.Value), MINCHECK, MAXCHECK)
        CheckInterval.Value = AutoTestTrackConnectionTime
        TrackConnectionCheckTimer.Interval = AutoTestTrackConnectionTime * 60 * 1000
    End Sub

End Class
