' Runs a timed list of commands loaded from a comma-separated sequence file, driven by a single
' form timer. The load handler parses the header and records into CRecs and NCommands and fills
' the listing, and it sets SeqLoaded only when parsing finishes. Start points CurComIdx at the
' first record and enables the timer. Each tick runs the current record, logs the result in
' CResponses, then moves to the next record and sets the interval to that record's delay. At the
' end of a trial the tick either wraps to record 0 or stops, while Stop and Pause act on the same
' timer and flags.
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO

Public Class LBSequencer

    ''' <summary>
    ''' This holds records 0 to 100 at first and grows as the loader fills it in order; NCommands
    ''' is how many are in use.
    ''' </summary>
    Dim CRecs(100) As ComRecord
    ''' <summary>
    ''' Set to True only after a whole file parses, and reset to False before each load, so Start,
    ''' Stop and Pause do nothing after a failed or aborted load.
    ''' </summary>
    Public SeqLoaded As Boolean
    ''' <summary>
    ''' True from Start until the sequence ends or is stopped; while it is set, loading another file
    ''' is refused.
    ''' </summary>
    Dim SeqInProgress As Boolean
    ''' <summary>
    ''' Toggled by the Pause button and cleared whenever the sequence ends or is stopped, so the
    ''' next run begins unpaused.
    ''' </summary>
    Dim Paused As Boolean
    Dim NCommands As Integer
    ''' <summary>
    ''' Index of the record the next tick will run; SeqTimer.Interval always holds that record's
    ''' delay.
    ''' </summary>
    Dim CurComIdx As Integer
    ''' <summary>
    ''' Zero-based count of finished trials; Trialnb shows NTrials + 1.
    ''' </summary>
    Dim NTrials As Integer
    Dim MaxNtrials As Integer
    Dim SeqHeader As String = "Seq1.1"
    Dim SeqFileName As String
    Dim SeqListHeader1_0 As String = "Delay" & vbTab & "Command  (Event_To_Record)" & vbNewLine & vbNewLine

    Dim SeqListHeader As String = "Type: Delay" & vbTab & "Command  (Event_To_Record)" & vbNewLine & vbNewLine

    Dim tmp_str As String = "                                                                                   "
    ''' <summary>
    ''' Passed to SendCommand with each command or event post and then read back as the reply text,
    ''' so it is cleared before each use.
    ''' </summary>
    Dim cmdtmp_str As String = "                                                                                   "
    Dim evttmp_str As String = "                                                                                   "
    Dim CmdResp_str As String = "                                                                                   "
    Dim EvtResp_str As String = "                                                                                   "


    ''' <summary>
    ''' Leaves the timer off until Start is pressed and stamps the response log with the current
    ''' date and time.
    ''' </summary>
    Private Sub Seq_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Initialize variables
        SeqLoaded = False
        Me.Text = "No Files Loaded ..."
        SeqTimer.Enabled = False
        NTrials = 0
        SeqFileName = ""
        CResponses.Text = Date.Today & "   -   " & TimeOfDay
    End Sub

    ''' <summary>
    ''' NTrials is not cleared here; Start resets it.
    ''' </summary>
    Private Sub Seq_Close(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.FormClosed
        'Initialize variables
        SeqLoaded = False
        Me.Text = "No Files Loaded ..."
        SeqTimer.Enabled = False
        SeqFileName = ""
    End Sub

    Private Sub SeqTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeqTimer.Tick
        Dim resp_msgs() As String
        Dim MatResponse As String
        Dim CurTimeStr As String

        ' Clearing these stops the previous record's reply from being printed again when this
        ' record sends no command.
        cmdtmp_str = ""
        CmdResp_str = Environment.NewLine
        If CRecs(CurComIdx).Type = "C" And CheetahOn Then
            If CRecs(CurComIdx).Command <> "" Then
                'Execute the command
                If ConnectToCheetah.mNetComClient.SendCommand(CRecs(CurComIdx).Command, cmdtmp_str) = False Then
                    ' The timer stops, but the rest of this tick still logs and advances
                    ' CurComIdx.
                    SeqTimer.Interval = 1
                    SeqTimer.Enabled = False
                    MsgBox("Command failed:" & CRecs(CurComIdx).Command & " .. Sequence aborted")
                End If
                CmdResp_str = vbNewLine & CRecs(CurComIdx).Command & " ...: " & cmdtmp_str
            End If
            'Execute the event command if any
            evttmp_str = ""
            If CRecs(CurComIdx).EventStr <> "" Then
                ' The event name is wrapped in quotes, built from doubled quote characters, so a
                ' name with spaces stays one argument.
                ConnectToCheetah.mNetComClient.SendCommand("-PostEvent """ & CRecs(CurComIdx).EventStr & """ 0 0", evttmp_str)

                EvtResp_str = " ++++++ " & CRecs(CurComIdx).EventStr & " ...: " & evttmp_str
            Else
                EvtResp_str = ""
            End If

            'Printing responses in command window                
            If cmdtmp_str <> "" Then            'Some commands have no response 
                ' The first space-separated token of the reply is read as a number. For a reply
                ' starting "-1", the command line is drawn in red; for any other number it stays
                ' black.
                resp_msgs = cmdtmp_str.Split(" ")
                If CInt(resp_msgs(0)) <> -1 Then            'if -1 Cheetah returned an error
                    CResponses.AppendText(CmdResp_str)
                Else                                        'print command in red and the  return messages 
                    ' SelectionColor applies to the text appended next, so it is set before
                    ' AppendText and reset to black afterwards.
                    CResponses.SelectionColor = Color.FromName("Red")
                    CResponses.AppendText(CmdResp_str)
                    CResponses.SelectionColor = Color.FromName("Black")
                End If
            Else                                        ' no response message from Cheetah                    
                CResponses.AppendText(vbNewLine)
            End If
            'Display event posting result 
            If evttmp_str <> "" Then
                ' An event reply is green unless its first token is -1, in which case it is red.
                resp_msgs = evttmp_str.Split(" ")
                If CInt(resp_msgs(0)) <> -1 Then                    'if -1 Cheetah returned an error
                    CResponses.SelectionColor = Color.FromName("Green")
                Else
                    CResponses.SelectionColor = Color.FromName("Red")
                End If
                CResponses.AppendText(EvtResp_str)
                CResponses.SelectionColor = Color.FromName("Black")
            End If
        ElseIf CRecs(CurComIdx).Type = "M" And MatlabOn Then
            ' The timestamp is taken before the command check so an event-only record still gets a
            ' timed note.
            CurTimeStr = RecordingSession.GetTime(False) & " >> "
            If Not (CRecs(CurComIdx).Command = "") Then
                CurTimeStr = RecordingSession.GetTime(False) & " >> "

                ' The reply is printed under the echoed command only when it is not empty.
                MatResponse = Matlab.Execute(CRecs(CurComIdx).Command)
                CmdResp_str = Environment.NewLine & ">> " & CRecs(CurComIdx).Command

                If Not (MatResponse = "") Then CmdResp_str = CmdResp_str & Environment.NewLine & MatResponse
                'Display command result 
                CResponses.AppendText(CmdResp_str)
            End If
            'Execute the event command if any and enter it in the notes
            If CRecs(CurComIdx).EventStr <> "" Then
                ' For type M records the event is not sent anywhere; it is written to the session
                ' notes with a timestamp, and the caret is moved to the end so the note stays in
                ' view.
                RecordingSession.SessionNote.AppendText(Environment.NewLine & CurTimeStr & CRecs(CurComIdx).EventStr)
                RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
                RecordingSession.SessionNote.ScrollToCaret()
            End If
        End If


        ' A record with neither a command nor an event is a pure wait. For example, a file row
        ' "500,," is logged as "Just Waited 500 ms...".
        If CRecs(CurComIdx).EventStr = "" And CRecs(CurComIdx).Command = "" Then
            CmdResp_str = Environment.NewLine & "Just Waited " & CRecs(CurComIdx).Delay & " ms..."
            CResponses.AppendText(CmdResp_str)
        End If
        CResponses.ScrollToCaret()
        'Get the next command or the first one in the next trial of the sequence 
        If CurComIdx + 1 < NCommands Then
            CurComIdx = CurComIdx + 1
            SeqTimer.Interval = CRecs(CurComIdx).Delay
        Else            'End of trial reached
            If RunNloops.Checked Then                       'more loops to go
                CurComIdx = 0                               ' Take first command in the trial and reset timer interval
                SeqTimer.Interval = CRecs(0).Delay
                ' With MaxNloops at 3, trials 0, 1 and 2 run. When trial 2 ends, NTrials is 2, and
                ' 2 < 2 is false, so the sequence stops.
                If NTrials < MaxNloops.Value - 1 Then
                    NTrials = NTrials + 1
                    ' VB's + adds a numeric string and an integer as numbers, so this shows the
                    ' one-based trial number.
                    Trialnb.Text = NTrials.ToString + 1
                    CResponses.AppendText(Environment.NewLine & "_____________ Start Trial:" & (NTrials + 1) & " ___: " & TimeOfDay)

                    CResponses.ScrollToCaret()
                Else
                    ' Disabling the timer and restoring the buttons returns the form to the same
                    ' state as after Stop, except that CurComIdx has already wrapped to 0.
                    SeqTimer.Interval = 1
                    SeqTimer.Enabled = False
                    SeqInProgress = False
                    StartSeq.BackColor = System.Drawing.Color.LightGreen
                    StartSeq.Enabled = True
                    PauseSeq.Text = "Pause"
                    Paused = False
                    CResponses.AppendText(Environment.NewLine & "***** Sequence has ended: " & Date.Today & "   -   " & TimeOfDay)

                    CResponses.ScrollToCaret()
                    MsgBox("** Sequence has ended **")
                End If
            ElseIf RunCont.Checked Then                      ' keep on going
                CurComIdx = 0                               ' Take first command in the trial and reset timer interval
                SeqTimer.Interval = CRecs(0).Delay
                NTrials = NTrials + 1
                Trialnb.Text = NTrials.ToString + 1
                CResponses.AppendText(Environment.NewLine & "_____________ Start Trial:" & (NTrials + 1) & " ___: " & TimeOfDay)
                CResponses.ScrollToCaret()
            Else                                            ' No loops at all, single pass
                SeqTimer.Interval = 1
                SeqTimer.Enabled = False
                SeqInProgress = False
                StartSeq.BackColor = System.Drawing.Color.LightGreen
                StartSeq.Enabled = True
                PauseSeq.Text = "Pause"
                Paused = False
                CResponses.AppendText(Environment.NewLine & "***** Sequence has ended: " & Date.Today & "   -   " & TimeOfDay)
                CResponses.ScrollToCaret()
                MsgBox("** Sequence has ended **")
            End If
        End If
    End Sub

    Sub StopSeq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopSeq.Click
        ' Resetting CurComIdx to 0 means that a later Start, which also resets it, begins from the
        ' first record.
        If SeqLoaded And SeqInProgress Then
            SeqTimer.Enabled = False
            CurComIdx = 0
            SeqInProgress = False
            CResponses.AppendText(Environment.NewLine & "***** Sequence stopped: " & Date.Today & "   -   " & TimeOfDay)
            CResponses.ScrollToCaret()
            StartSeq.BackColor = System.Drawing.Color.LightGreen
            StartSeq.Enabled = True
            PauseSeq.Text = "Pause"
            Paused = False
        End If
    End Sub

    Sub StartSeq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartSeq.Click
        'Start the experimental sequence from the start; a file with no commands runs nothing
        If SeqLoaded And NCommands > 0 Then
            ' The first record also waits its own delay before it runs. For example, a delay of
            ' 1000 on record 0 means nothing happens for one second after Start.
            SeqTimer.Interval = CRecs(0).Delay
            CurComIdx = 0
            NTrials = 0
            SeqTimer.Enabled = True
            Trialnb.Text = 1
            CResponses.AppendText(Environment.NewLine & "***** Sequence started: " & Date.Today & "   -   " & TimeOfDay)

            CResponses.ScrollToCaret()
            StartSeq.BackColor = Drawing.Color.LightGray
            StartSeq.Enabled = False
            SeqInProgress = True
        End If
    End Sub

    ''' <summary>
    ''' CurComIdx is left alone, so Resume continues with the record that was due, and re-enabling
    ''' the timer starts that record's delay over.
    ''' </summary>
    Private Sub PauseSeq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PauseSeq.Click
        If SeqLoaded And SeqInProgress Then
            If Not (Paused) Then
                SeqTimer.Enabled = False
                PauseSeq.Text = "Resume"
                Paused = True
            Else
                SeqTimer.Enabled = True
                PauseSeq.Text = "Pause"
                Paused = False
            End If
        End If
    End Sub

    Private Sub Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadSeq.Click


        Dim dres As DialogResult
        Dim Fields() As String
        Dim line_str As String
        Dim skip_fields As Integer
        Dim CurDelay As String
        Dim SeqType As String
        Dim cmd_str As String = "                                                                "

        ' Loading is refused while a sequence runs, because the records being executed would be
        ' overwritten.
        If Not SeqInProgress Then
            With OpenSeqFileDialog
                .Title = "Choose the Command Sequence File"
                .Filter = "All Files (*.*)|*.*"
            End With
            ' Show dialog
            dres = OpenSeqFileDialog.ShowDialog()
            SeqFileName = OpenSeqFileDialog.FileName
            If dres = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                ' Cleared before parsing, so every abort below, including the jump to NotValid,
                ' leaves the sequence unusable until a load finishes.
                SeqLoaded = False
                Dim parser As New TextFieldParser(SeqFileName)
                Using (parser)
                    parser.TextFieldType = FieldType.Delimited
                    parser.SetDelimiters(",")
                    ' Lines starting with # are skipped by the parser, and fields are split on
                    ' commas.
                    parser.CommentTokens = New String() {"#"}
                    'Read first header fields
                    Fields = parser.ReadFields()
                    NCommands = 0
                    ' Defaults are a single trial; the header's second field can change them
                    ' below.
                    RunCont.Checked = False

                    RunNloops.Checked = True
                    MaxNloops.Value = 1
                    SequenceList.Text = SeqListHeader


                    ' A Seq1.0 header is padded to three fields, with one loop and type "Cheetah".
                    ' For example, "Seq1.0" alone becomes "Seq1.0,1,Cheetah", while a header with
                    ' three or more fields is rejected.
                    If Fields(0) = "Seq1.0" Then        'Keep this part in for backward compatibility
                        skip_fields = 2
                        If Fields.Length = 1 Then
                            Array.Resize(Fields, 3)
                            Fields(1) = "1"
                            Fields(2) = "Cheetah"
                        ElseIf Fields.Length = 2 Then
                            Array.Resize(Fields, 3)
                            Fields(2) = "Cheetah"
                        ElseIf Fields.Length > 2 Then
                            MsgBox("Sequence file 1st line is incorrect. Aborting")
                            Exit Sub
                        End If
                    ElseIf Fields(0) = "Seq1.1" Then
                        skip_fields = 3
                    Else
                        MsgBox("Sequence file is not of the correct version")
                        Exit Sub
                    End If
                    ' Read rest of fields as well to determine controls state
                    SeqType = "MIX"
                    If Fields.Length = 3 Then
                        Select Case (Fields(2)).ToLower()
                            Case "cheetah"
                                SeqType = "ALLC"
                            Case "matlab"
                                SeqType = "ALLM"
                        End Select

                    End If
                    If Fields.Length > 1 Then
                        ' A loop count of zero or less selects continuous running; a positive
                        ' count N runs N trials.
                        If CInt(Fields(1)) <= 0 Then
                            RunCont.Checked = True

                        ElseIf CInt(Fields(1)) > 0 Then
                            MaxNloops.Value = CInt(Fields(1))
                            RunNloops.Checked = True

                        End If
                    End If

                    While Not (parser.EndOfData)
                        Try
                            Fields = parser.ReadFields()
                            ' A row with fewer than three fields aborts the whole load rather than
                            ' skipping that row.
                            If Fields.Length <= 2 Then
                                GoTo NotValid
                            Else
                                ' Record fields start at column 0; the value set from the header
                                ' is not used here.
                                skip_fields = 0
                                ' The array grows by one slot whenever NCommands passes its upper
                                ' bound. For example, at NCommands 101 it is resized to 0 to 101.
                                If NCommands > UBound(CRecs) Then ReDim Preserve CRecs(NCommands)
                                If SeqType = "MIX" Then
                                    ' In mixed files a leading "C" or "M" column sets the type and
                                    ' shifts the other fields right. A row without it defaults to
                                    ' C, and its first field is read as the delay.
                                    If Fields(skip_fields) = "C" Then
                                        CRecs(NCommands).Type = "C"
                                        skip_fields = skip_fields + 1
                                    ElseIf Fields(skip_fields) = "M" Then
                                        CRecs(NCommands).Type = "M"
                                        skip_fields = skip_fields + 1
                                    Else
                                        CRecs(NCommands).Type = "C"
                                    End If
                                ElseIf SeqType = "ALLC" Then
                                    CRecs(NCommands).Type = "C"
                                ElseIf SeqType = "ALLM" Then
                                    CRecs(NCommands).Type = "M"
                                End If
                                ' A type column leaves fewer than three fields for the record.
                                If Fields.Length <= skip_fields + 2 Then GoTo NotValid

                                ' A zero or empty delay is stored as 1 ms because a Windows Forms
                                ' timer interval must be positive. CurDelay keeps the value as
                                ' written for the listing, so "0" is still shown as 0.
                                If Fields(skip_fields) <> "" Then

                                    If CInt(Fields(skip_fields)) = 0 Then
                                        CRecs(NCommands).Delay = 1
                                    Else
                                        CRecs(NCommands).Delay = CInt(Fields(skip_fields))
                                    End If
                                    CurDelay = Fields(skip_fields)
                                Else
                                    CRecs(NCommands).Delay = 1
                                    CurDelay = "0"
                                End If
                                CRecs(NCommands).Command = Fields(skip_fields + 1)
                                CRecs(NCommands).EventStr = Fields(skip_fields + 2)
                                ' A row whose delay, command and event are all empty is dropped
                                ' without counting it, and its slot is reused by the next row.
                                If Fields(skip_fields) = "" And Fields(skip_fields + 1) = "" And Fields(skip_fields + 2) = "" Then
                                    Continue While
                                End If

                                ' Listing format example: type C, delay 500, command X, event E
                                ' gives "C: 500", a tab, then "> X  (E)".
                                line_str = CRecs(NCommands).Type & ": " & CurDelay & vbTab & "> " & CRecs(NCommands).Command & "  (" & CRecs(NCommands).EventStr & ")"
                                SequenceList.Text = SequenceList.Text & line_str & vbNewLine
                                NCommands = NCommands + 1
                            End If
                        Catch ex As FileIO.MalformedLineException
                            ' A malformed line shows a message and is skipped, and parsing carries
                            ' on with the next line.
                            MsgBox("Line " & ex.Message & "is not a valid entry and will be skipped.")
                        End Try
                    End While
                    Me.Text = SeqFileName
                    ' Reached only after every row is read; NCommands then holds the number of
                    ' records kept.
                    SeqLoaded = True
                End Using
            End If
        Else
            MsgBox("Sequence in Progress: Stop the sequence before loading another one")
            Exit Sub
        End If
        ' Normal exit, so the error message below runs only when a GoTo jumps to NotValid.
        Exit Sub
NotValid:
        ' NCommands here is the number of records accepted before the bad row.
        MsgBox("Error in opening or reading the sequence file:" & SeqFileName & Environment.NewLine & " Around command number :" & CStr(NCommands))
    End Sub


    ''' <summary>
    ''' One sequence step: Type "C" or "M" selects where the command goes, Delay is the wait in ms
    ''' before the step runs, and Command and EventStr may each be empty.
    ''' </summary>
    Public Structure ComRecord
        Dim Type As Char
        Dim Delay As Integer
        Dim Command As String
        Dim EventStr As String
    End Structure


End Class
