''' <summary>
''' Companion window that polls Cheetah on a timer, shows its timestamp and warns when it is not
''' recording. Settings come from CheetahInteraction.ini.
''' </summary>
Public Class CheetahInteractionWindow
    Const MINCHECK As Integer = 5
    Const MAXCHECK As Integer = 120
    Dim ComDelayTime As Integer 'In milliseconds
    Dim SpikeWindowName As String
    Dim Enable As Boolean = True ' An ini file without an Enable directive leaves the window enabled
    Dim CIIniFile As String 'Filename and path

    Private Sub CheetahInteractionWindow_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        CIIniFile = DataMngmnt.GetFileLocation("CheetahInteraction.ini", True)
        SpikeWindowName = String.Empty
        ' Enable is only known after the file is read, so this must run before the check below.
        ReadIniFile(CIIniFile)
        If Enable Then
            CIIniFileName.Text = "Ini File: ..." + DataMngmnt.StripFileName(CIIniFile, 3)
            CIToolTip.SetToolTip(CIIniFileName, CIIniFile)
            ' Minutes to milliseconds, e.g. 20 min gives 20 * 60 * 1000 = 1,200,000 ms.
            CheetahCheckTimer.Interval = DataMngmnt.AutoTestCheetahConnectionTime * 60 * 1000
            CITimeInterval.Value = DataMngmnt.AutoTestCheetahConnectionTime
            DataMngmnt.DoCheetahWarning = True 'Assume we will.
            CISave.Checked = True
            CISync.Checked = False 'Unless Cheetah tends to time our not having a rhythm
            ClearSpkWin.Checked = True 'Turned off when testing
            CIAutoCheck.Enabled = True
            CheetahCheckTimer.Enabled = True
        Else
            ' Closing from Load happens when the ini file sets Enable to false. The FormClosed
            ' handler then stops the timer.
            Me.Close()
        End If

    End Sub

    Private Sub CheetahInteractionWindow_Close(sender As Object, e As System.EventArgs) Handles Me.FormClosed
        CheetahCheckTimer.Enabled = False
    End Sub

    Private Sub ReadIniFile(ByVal Filename As String)
        'Reads and processes the CheetahInteraction.Ini file
        On Error GoTo L4
        Dim Unrecognized As String
        Dim inValue As String
        If My.Computer.FileSystem.FileExists(Filename) Then
            Unrecognized = String.Empty
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Filename)
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",") 'Required because we read by fields
                MyReader.CommentTokens = {"#"}
                ' An empty file makes ReadFields return Nothing, so currentRow(0) raises an error
                ' and the defaults are used.
                Dim currentRow As String() = MyReader.ReadFields() 'Read and discard the "header" row (should be CheetahIni 1.0)
                If currentRow(0) = "CheetahIni 1.0" Then
                    While Not MyReader.EndOfData
                        currentRow = MyReader.ReadFields()
                        ' Keys ignore case, spaces and apostrophes, so "Com Delay Time" matches
                        ' "comdelaytime".
                        inValue = LCase(currentRow(0)).Replace(" ", "").Replace("'", "")
                        Select Case inValue
                            Case "comdelaytime"
                                ' A missing second field or a non-numeric value raises an error,
                                ' and every setting then falls back to the defaults.
                                ComDelayTime = currentRow(1)
                            Case "spikewindowname"
                                SpikeWindowName = currentRow(1)
                            Case "enable"
                                ' The value must convert to Boolean, e.g. "True" or "False".
                                ' Anything else falls back to the defaults, where Enable is True.
                                Enable = currentRow(1)
                            Case "cheetahchecktime"
                                AutoTestCheetahConnectionTime = DataMngmnt.CoerceInt(currentRow(1), MINCHECK, MAXCHECK)
                                ' The check time is given to CoerceInt with bounds of 5 to 120
                                ' minutes, e.g. 10 min gives 600,000 ms.
                                CheetahCheckTimer.Interval = AutoTestCheetahConnectionTime * 60 * 1000
                            Case Else
                                Unrecognized = Unrecognized + "  -  " + currentRow(0)
                        End Select
                    End While
                    ' Unknown directives are collected and reported once, and reading carries on.
                    If Unrecognized <> String.Empty Then
                        MsgBox("CheetahInteraction: The following Ini file directive(s) were not recognized: " + Unrecognized, WarningMsgBoxStyle)
                    End If
                Else
                    MsgBox("Incorrect version of the Cheetah Ini file: Ignored", WarningMsgBoxStyle)
                    GoTo L5
                End If
            End Using
        Else
            MsgBox("The Cheetah Ini file " + Filename + " could not be found. Using default settings", WarningMsgBoxStyle)
            GoTo L5
        End If

        ' This skips the defaults after a successful read.
        Exit Sub

L4:
        MsgBox("An Error occured while processing the Cheetah Initialization file. Using default settings." + Environment.NewLine + Err.Description, ErrorMsgBoxStyle)

' This is reached on a missing file, a wrong header or any error. It overwrites values already
' read.
L5:     'Set minimal defaults
        AutoTestCheetahConnectionTime = 20
        ' Setting Value raises ValueChanged, which also resets the timer interval.
        CITimeInterval.Value = AutoTestCheetahConnectionTime
        ComDelayTime = 250
        Enable = True

    End Sub

    Private Sub CITimeInterval_ValueChanged(sender As Object, e As System.EventArgs) Handles CITimeInterval.ValueChanged
        'Changes the time between connection tests

        AutoTestCheetahConnectionTime = DataMngmnt.CoerceInt(CITimeInterval.Value, MINCHECK, MAXCHECK)
        ' The spinner allows 1 to 1000, but the value is coerced with 5 to 120 limits. Writing it
        ' back keeps the display in step with the timer.
        CITimeInterval.Value = AutoTestCheetahConnectionTime
        CheetahCheckTimer.Interval = AutoTestCheetahConnectionTime * 60 * 1000

    End Sub

    Private Sub CheetahCheckTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheetahCheckTimer.Tick
        'Check the Cheetah connection
        'Regularly checks Cheetah to see if it is really there
        'In the AutoCheck portion it:
        '   (1) verifies that Cheetah is recording (this should be made optional) and sends a reminder if not
        '   (2) If PeriodicSync is checked, it also sends a timestamp
        'NOTE: Makes use of the fact that Cheetah can be up and running when no cards are found.
        Dim ComdReply As String = "   "
        Dim CheetahReply As String
        Dim contReply As String

        If DataMngmnt.CheetahOn And ConnectToCheetah.mNetComClient.AreWeConnected() Then
            'We ALWAYS check and keep track of the state as reported in a message received from Cheetah
            'NOTE: Care has to be taken that a message is not sent to Cheetah while in the "Acquiring"
            'state, because Cheetah will clear it later and inappropriately.

            ConnectToCheetah.mNetComClient.SendCommand("-GetDASState", ComdReply)
            ' The first two characters are the reply code, so the reply must be at least two
            ' characters long. The state is lowercased for the compares below.
            CheetahReply = LCase(ComdReply.Substring(2)) 'strip off the reply code from the return message
            'If we are not recording, inform the user on the FIRST occurrence ONLY that Cheetah is "off". 
            'NOTE: Unless autocheck is called, we will NOT be Checking.
            ConnectToCheetah.mNetComClient.SendCommand("-GetTimeStamp", ComdReply)
            Dim LBSyncMsg As String
            contReply = ComdReply.Substring(2)
            CheetahTime.Text = contReply
            If CISync.Checked And CheetahReply <> "idle" Then
                'Send our "official" time to Cheetah, IF requested (Note "-TimeStamp" only sends Cheetah's idea of time)
                LBSyncMsg = "LBSync: " + RecordingSession.GetTime(False)
                ' The quotes keep the message, which has spaces, as one argument.
                ConnectToCheetah.mNetComClient.SendCommand("-PostEvent " + Chr(34) + LBSyncMsg + Chr(34) + " 0 0", ComdReply)
            End If
            If ClearSpkWin.Checked And CheetahReply <> "idle" And SpikeWindowName <> String.Empty Then
                'Clear the Spike window, if it exists. If not, no problem. NOTE: This CAN be used to prevent Cheetah from plotting unnecessary info.
                ConnectToCheetah.mNetComClient.SendCommand("-SetPlotWindowOverlay " + Chr(34) + SpikeWindowName + Chr(34) + " True", ComdReply)
            End If

            Dim CheckMsg As String
            ' Answering Yes stops only the warnings. The timer keeps ticking, so the timestamp,
            ' sync and clear still run.
            If DataMngmnt.DoCheetahWarning Then 'Bypasses all checking if we were asked not to remind.
                CheckMsg = "Cheetah Connection Warning:" + Environment.NewLine
                Dim NoRecording As Boolean = False
                ' "idle" and "acquiring" both mean no data is being saved.
                If CISave.Checked And (CheetahReply = "idle" Or CheetahReply = "acquiring") Then
                    CheckMsg += "Cheetah is " + CheetahReply + ". It is NOT RECORDING!"
                    NoRecording = True
                End If
                If NoRecording Then
                    CheckMsg += Environment.NewLine + Environment.NewLine + "................. Disable these Warnings?"
                    Dim Response As MsgBoxResult
                    Response = MsgBox(CheckMsg, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "...Cheetah Check Warnings...")
                    If Response = vbYes Then
                        DataMngmnt.DoCheetahWarning = False
                        CIAutoCheck.Enabled = False
                    End If
                End If
            End If
        Else
            CheetahTime.Text = "---"
        End If
    End Sub

    Private Sub ReloadInitializationFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReloadInitializationFileToolStripMenuItem.Click

        CIIniFile = DataMngmnt.GetFileLocation("CheetahInteraction.ini", True)
        ' Clearing the name first means only a name set in the file survives a reload.
        SpikeWindowName = String.Empty
        ReadIniFile(CIIniFile)
        MsgBox("The Cheetah Ini file: " + CIIniFile + " was reloaded.", DataMngmnt.InfoMsgBoxStyle)

    End Sub

    Private Sub ChangeSpikeWindowNameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeSpikeWindowNameToolStripMenuItem.Click

        Dim MyAnswer As Object
        MyAnswer = InputBox("Enter the name of the spike window, exactly as it appears in Cheetah", "Spike Window Name", SpikeWindowName)

        ' Cancel returns "", so the current name is kept.
        If MyAnswer <> "" Then
            SpikeWindowName = MyAnswer
        End If
    End Sub
End Class
