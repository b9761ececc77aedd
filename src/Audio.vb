' Records microphone audio on a Windows form through the winmm MCI string interface, with one
' capture device opened under the alias Capture and used by every handler. Loading the form opens
' and configures that device. The record button's label steps through Record, Pause and Resume,
' and that label is the only record of which MCI command to send next. Saving writes the capture
' to a wav file, closes the device and reopens a fresh one, so each save ends the current stream.
' Closing the form releases the device and clears the shared MicroOn flag.
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class Audio

    <DllImport("winmm.dll", EntryPoint:="mciSendString")>
    Private Shared Function mciSendString(ByVal command As String, ByVal buffer As String, ByVal bufferSize As Int32, ByVal hwndCallback As IntPtr) As Int32
    End Function
    Private Declare Function mciGetErrorString Lib "winmm.dll" Alias "mciGetErrorStringA" (ByVal dwError As Int32, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpstrBuffer As String, ByVal uLength As Int32) As Int32

    ''' <summary>
    ''' Overwritten by each MCI call; zero means success and any other value is an MCI error code.
    ''' </summary>
    Dim ErrCode As Int32 = -1 'any value <> than 0 label as error
    Dim RetStr As String = Space$(1024) ' and returns a string of 1024 spaces
    Dim MsgStyle As MsgBoxStyle = MsgBoxStyle.MsgBoxSetForeground

    Private Sub Audio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AudioFname.Text = ""
        AudioStatus.Text = ""
        AudioRec.Text = "Record"
        AudioRec.BackColor = Color.Green
        Autoname.Checked = True
        ' StartAudio returns the MCI error code, and any nonzero value converts to True, so a
        ' failed open closes the form before MicroOn is set.
        If StartAudio() Then Close() : Exit Sub
        MicroOn = True ' the responsibility of closing the mic in entirely on the Audio form
    End Sub

    Private Function StartAudio() As Int32
        ' Opening a new waveaudio device creates an empty recording buffer instead of opening a
        ' file; later commands reach it only through the Capture alias.
        ErrCode = mciSendString("open new type waveaudio alias Capture", Nothing, 0, 0)
        If ErrCode = 0 Then
            Dim Alignment, ByteSec As Int32
            Dim Command As String
            Alignment = 4
            ByteSec = 176400
            Command = "set Capture bitspersample " & Audio_BITS & " channels " & CStr(Audio_CHANNELS)
            Command = Command & " alignment " & CStr(Alignment) & " samplespersec " & CStr(Audio_SAMPLERATE) & " bytespersec " & CStr(ByteSec)
            Command = Command & " format tag pcm wait"
            ' The format settings are sent only when the open succeeded; wait makes the call
            ' return only after the device has applied them.
            ErrCode = mciSendString(Command, Nothing, 0, 0)
        End If
        If (ErrCode <> 0) Then
            MsgBox("Audio Capture Initialization Error: " & ErrCode & vbCrLf & " -> " & GetMCIErrorString(ErrCode), MsgStyle)
        End If
        Return ErrCode
    End Function
    'the following function retreives the error message assoc w/a given ErrorCode
    Private Function GetMCIErrorString(ByVal ErrorCode As Int32) As String
        ' The API writes the message into the caller's string up to the given length, so the
        ' buffer is padded with spaces and trimmed afterwards.
        Dim RetStr As String = Space(1024)

        Call mciGetErrorString(ErrorCode, RetStr, Len(RetStr))

        RetStr = Trim$(RetStr) ' remove the trailing spaces
        Return RetStr

    End Function
    Private Sub Audio_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        ErrCode = mciSendString("close Capture", Nothing, 0, 0)
        MicroOn = False
        If ErrCode <> 0 Then
            MsgBox("Audio Capture Closing Error: " & ErrCode & " -> " & GetMCIErrorString(ErrCode), MsgStyle)
        End If
    End Sub

    Sub AudioRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioRec.Click
        ' Each click picks the command from the current label and then sets the label for the next
        ' click: Record then Pause, Pause then Resume, Resume then Pause.
        If (AudioRec.Text = "Record") Then
            AudioRec.Text = "Pause"
            AudioRec.BackColor = Color.Red
            AudioStatus.Text = "...Recording..."
            AudioFname.Text = ""
            ErrCode = mciSendString("record Capture", Nothing, 0, 0)
        ElseIf (AudioRec.Text = "Pause") Then
            AudioRec.Text = "Resume"
            AudioRec.BackColor = Color.Green
            AudioStatus.Text = "...Paused..."
            ErrCode = mciSendString("pause Capture", Nothing, 0, 0)
        ElseIf (AudioRec.Text = "Resume") Then
            AudioRec.Text = "Pause"
            AudioRec.BackColor = Color.Red
            AudioStatus.Text = "...Recording..."
            ErrCode = mciSendString("resume Capture", Nothing, 0, 0)
        End If
        If (ErrCode <> 0) Then
            MsgBox("Audio Capture Recording Error: " & ErrCode & " -> " & GetMCIErrorString(ErrCode), MsgStyle)

        End If

    End Sub
    Sub AudioSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioSave.Click
        Dim FileName As String
        'get a filename
        If Not (Autoname.Checked) Then
            SaveAudioFile.Title = "Save The Audio in a File"
            SaveAudioFile.Filter = "Wav files (.wav)|*.wav" & " | All Files (*.*)|*.*"
            Dim result As DialogResult = SaveAudioFile.ShowDialog
            If result = DialogResult.Cancel Then Return
            FileName = SaveAudioFile.FileName ' contain the name of the file to save to
        Else
            If DataMngmnt.NoteBook_FileName <> String.Empty Then
                ' Timer gives the seconds since midnight, so notebook C:\x\Day1.txt yields
                ' C:\x\Day1_Audio_<seconds>.wav and saves at different times get different names.
                Dim mDate As String = Microsoft.VisualBasic.Timer
                Dim mPos As Int32 = InStr(DataMngmnt.NoteBook_FileName, ".txt")
                FileName = Microsoft.VisualBasic.Strings.Left(DataMngmnt.NoteBook_FileName, mPos - 1) & "_Audio_" & mDate & ".wav"

            Else
                MsgBox("You must open a LabBook to use the auto-file naming functionality")
                Exit Sub
            End If

        End If

        'save it
        ErrCode = mciSendString("save Capture """ & FileName & """", Nothing, 0, 0)
        ' A failed save skips the restart and falls through to SaveError, where its nonzero code
        ' is reported.
        If (ErrCode <> 0) Then

        Else
            ' Closing and reopening the device empties the saved stream, so the next recording
            ' starts from nothing rather than adding to the file just written.
            ErrCode = mciSendString("close Capture", Nothing, 0, 0)
            If ErrCode Then GoTo SaveError
            AudioRec.Text = "Record"
            AudioRec.BackColor = Color.Green
            AudioFname.Text = FileName
            AudioStatus.Text = "Saved. Restarting a new audio stream: Don't forget to save it"
            ErrCode = StartAudio()
            If ErrCode Then GoTo SaveError
            Exit Sub
        End If
SaveError:
        ' Reached only from the failure paths, because a complete save exits before this label.
        If ErrCode Then MsgBox("Audio Capture Saving Error: " & ErrCode & " -> " & GetMCIErrorString(ErrCode), MsgStyle)

    End Sub
    Private Sub AudioPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioPlay.Click
        Dim FileName As String
        OpenAudioFile.Title = "Open The Audio File"
        OpenAudioFile.Filter = " All Files (*.*)|*.*"
        '
        Dim result As DialogResult = OpenAudioFile.ShowDialog
        If result = DialogResult.Cancel Then Return
        FileName = OpenAudioFile.FileName
        Try
            ' Starting a process on a file path opens it in the program the system associates with
            ' that file type. Any failure is caught and its description shown.
            Process.Start(FileName)
            AudioStatus.Text = "Playing: " & FileName.Substring(FileName.LastIndexOf("\") + 1)
        Catch
            MsgBox("Audio Play Error: " & Err.Description)
        End Try

    End Sub
End Class
