''' <summary>
''' Lets the user pair the visible buttons of RecordingSession with SoundPlayer commands, and sends
''' those commands through SndPvi. On load, settings are read from an ini file, and if that file
''' sets Enable to false the form closes before any list is filled. Otherwise the button list is
''' filled from the visible User buttons, the action list from six fixed command names, and the
''' current pairings are shown. SetPairing_Click stores the chosen action name on UserBtn, and
''' UpdatePairs redraws the summary after each change. DoSndPAction turns an action name into a Mode
''' value followed by an enable value, each sent through SetSndValue with pauses between them.
''' </summary>
Public Class SoundPlayerInteractionWindow

    Dim MsgStyle As MsgBoxStyle = MsgBoxStyle.MsgBoxSetForeground
    Dim ComDelayTime As Integer
    Dim Enable As Boolean

    Private Sub InteractionWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim ButtonNo As Integer

        ' Defaults are set before the ini file is read, so a file that omits a key keeps 250 ms
        ' and True.
        ComDelayTime = 250    'Delay between SoundPlayer commands
        Enable = True

        Dim IniFileName As String = GetFileLocation(UserPath & "\SndPInteraction.ini", True)
        ' ReadIniFile may overwrite ComDelayTime and Enable, and resets both to defaults when the
        ' file is missing, has the wrong version, or fails to parse.
        ReadIniFile(IniFileName)
        If Enable Then
            Me.IniFileLbl.Text = IniFileName
            Me.TSPInteractionToolTip.SetToolTip(Me.IniFileLbl, IniFileName)

            SndPvi.CenterFrontPanel()
            'Populate StimButton MenuList with the text of all visible Buttons
            For ButtonNo = 0 To 11
                If RecordingSession.User(ButtonNo).Visible = True Then
                    Me.ButtonList.Items.Add(RecordingSession.User(ButtonNo).Text)
                End If
            Next
            ' Shows pairings already stored on UserBtn before the user makes any change.
            Me.UpdatePairs()
            'Populate Action list with available commands
            ActionList.Items.Add("ManualON")
            ActionList.Items.Add("ManualOFF")
            ActionList.Items.Add("TriggeredON")
            ActionList.Items.Add("TriggeredOFF")
            ActionList.Items.Add("ReplayON")
            ActionList.Items.Add("ReplayOFF")
        Else
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Win32 Sleep blocks the calling thread, here the form's UI thread, for the given
    ''' milliseconds.
    ''' </summary>
    Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Integer)

    Private Sub ReadIniFile(ByVal Filename As String)
        ' Any runtime error, including a failed value conversion, jumps to ErrorHandler, which
        ' then falls through into IniDefaults.
        On Error GoTo ErrorHandler
        If My.Computer.FileSystem.FileExists(Filename) Then
            Dim Unrecognized As String = String.Empty
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Filename)
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                ' Lines starting with # are skipped by the parser, so the version check applies to
                ' the first non-comment row.
                MyReader.CommentTokens = {"#"}
                Dim currentRow As String()
                currentRow = MyReader.ReadFields()
                'We got the header line, check version
                If currentRow(0) = "SndPIni 1.0" Then
                    'Good version, so now read relevant info
                    Do While Not MyReader.EndOfData
                        currentRow = MyReader.ReadFields()
                        ' Keys are lowercased and have spaces and apostrophes removed, so "Com
                        ' Delay Time" matches comdelaytime.
                        Select Case LCase(currentRow(0)).Replace(" ", "").Replace("'", "")
                            Case "comdelaytime"
                                ' The text field is converted implicitly; a non-numeric value
                                ' raises an error, and the handler then resets every setting to
                                ' its default, even those read earlier.
                                ComDelayTime = currentRow(1)
                            Case "enable"
                                Enable = currentRow(1)
                            Case Else
                                ' Unknown keys do not stop reading; they are gathered with "  -  "
                                ' separators and reported once after the loop.
                                Unrecognized = Unrecognized & "  -  " & currentRow(0)
                        End Select
                    Loop
                    If Not (Unrecognized = String.Empty) Then
                        MsgBox("The following Ini file directive(s) were not recognized: " & Unrecognized, MsgStyle)
                    End If
                Else
                    MsgBox("Incorrect version of the Ini file: Ignored", MsgStyle)
                    GoTo IniDefaults
                End If
            End Using
        Else
            MsgBox("The Ini file " & Filename & " could not be found. Using default settings", MsgStyle)
            GoTo IniDefaults
        End If
        ' Keeps a successful read from falling into the error handler and the default reset below
        ' it.
        Exit Sub

ErrorHandler:
        MsgBox("An Error occured while processing the Initialization file. Using default settings", MsgStyle)

IniDefaults:
        'Set up defaults
        ComDelayTime = 250
        Enable = True
        Exit Sub

    End Sub

    Public Sub SetSndValue(ByVal Label As String, ByVal Val As Integer)
        'Replaces the ComObj method

        Try
            SndPvi.SetControlValue(Label, Val)
            Sleep(ComDelayTime)
        Catch ex As System.Exception
            ' The error is shown but not rethrown, so the caller goes on with its next step.
            MsgBox("Error Setting SoundPlayer Value: " & Label & " --> " & Val & Environment.NewLine & ex.Message & Environment.NewLine, MsgStyle)
        End Try

    End Sub

    ''' <summary>
    ''' Returns "" when SoundPlayerOn is false, " |Action|" for a known action and " xActionx" for
    ''' an unknown one; "Manual On" gives " |Manual On|".
    ''' </summary>
    Public Function DoSndPAction(ByVal Action As String) As String
        Dim ReturnStr As String = ""

        If SoundPlayerOn Then
            ReturnStr = " |" & Action & "|"
            Select Case LCase(Action).Replace(" ", "").Replace("'", "")
                Case "manualon"
                    ' Mode is always set before its enable control: Mode 0 goes with Enable1, 1
                    ' with Enable2, 2 with Enable3.
                    SetSndValue("Mode", 0)
                    ' SetSndValue already sleeps, so each step waits twice ComDelayTime; at 250 ms
                    ' a whole action holds the UI thread about one second.
                    Sleep(ComDelayTime)
                    SetSndValue("Enable1", 1)
                    Sleep(ComDelayTime)
                Case "manualoff"
                    SetSndValue("Mode", 0)
                    Sleep(ComDelayTime)
                    SetSndValue("Enable1", 0)
                    Sleep(ComDelayTime)
                Case "triggeredon"
                    SetSndValue("Mode", 1)
                    Sleep(ComDelayTime)
                    SetSndValue("Enable2", 1)
                    Sleep(ComDelayTime)
                Case "triggeredoff"
                    SetSndValue("Mode", 1)
                    Sleep(ComDelayTime)
                    SetSndValue("Enable2", 0)
                    Sleep(ComDelayTime)
                Case "replayon"
                    SetSndValue("Mode", 2)
                    Sleep(ComDelayTime)
                    SetSndValue("Enable3", 1)
                    Sleep(ComDelayTime)
                Case "replayoff"
                    SetSndValue("Mode", 2)
                    Sleep(ComDelayTime)
                    SetSndValue("Enable3", 0)
                    Sleep(ComDelayTime)
                Case Else
                    ReturnStr = " x" & Action & "x"
            End Select
        End If
        Return ReturnStr

    End Function

    Private Sub SetPairing_Click(sender As Object, e As EventArgs) Handles SetPairing.Click
        Dim ButtonNo As Integer
        Dim ActionNo As Integer

        ButtonNo = Me.ButtonList.SelectedIndex
        ActionNo = Me.ActionList.SelectedIndex

        ' Both lists need a selection; SelectedIndex is -1 when nothing is chosen.
        If ButtonNo > -1 And ActionNo > -1 Then
            ' UserBtn is used from index 1 upward while list indices start at 0, hence the +1.
            UserBtn(ButtonNo + 1).Action = Me.ActionList.Items.Item(ActionNo)
            Me.UpdatePairs()
        End If

    End Sub

    Private Sub SndPCopyFileInfos_Click(sender As Object, e As EventArgs) Handles SndPCopyFileInfos.Click
        Try
            Dim FilesInfo As String = Environment.NewLine
            ' The text is fully built before anything is appended, so if any GetControlValue call
            ' throws, the note is left unchanged.
            FilesInfo = FilesInfo & "SoundSpecs File: " & SndPvi.GetControlValue("SpecFile") & Environment.NewLine
            FilesInfo = FilesInfo & "SoundMap File: " & SndPvi.GetControlValue("MapFile") & Environment.NewLine
            FilesInfo = FilesInfo & "Replay File: " & SndPvi.GetControlValue("ReplayFile") & Environment.NewLine
            RecordingSession.SessionNote.AppendText(FilesInfo)
            'Keep at last Line
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
        Catch ex As System.Exception
            MsgBox("Error Obtaining File information from SoundPlayer: " & Environment.NewLine & ex.Message & Environment.NewLine, MsgStyle)
        End Try
    End Sub
    Private Sub UpdatePairs()
        Dim PairsStr As String = ""
        For n = 0 To 11
            If RecordingSession.User(n).Visible Then
                ' Lists only visible buttons that have an action, one "EventString -> Action" line
                ' each.
                If UserBtn(n + 1).Action <> String.Empty Then
                    PairsStr = PairsStr & UserBtn(n + 1).EventString & " -> " & UserBtn(n + 1).Action & Environment.NewLine
                End If
            End If
        Next
        ' The whole text is replaced, so the summary always reflects the current UserBtn actions.
        Me.CurrentPairs.Text = PairsStr
    End Sub
End Class
