' Acts as a control and display window for a data-acquisition server reached through
' ConnectToCheetah.mNetComClient, streaming one chosen object and drawing its records on an
' offscreen bitmap shown in DataBox. The constructor registers TT and CSC callbacks, which hand
' each record to the UI thread through BeginInvoke, where TTWavefrmUpdate draws 32-sample,
' four-channel frames and CSCWavefrmUpdate draws a sweeping trace of 512-sample records. Choosing
' an object in cmbCheetahObjects closes any open stream, opens the new one and reads AD range,
' input ranges, thresholds and sampling rate into fields that the plotting methods use for
' scaling. The remaining handlers send user changes back as text commands. Initialized and the two
' Hold flags stop those handlers from sending while the form fills its own controls.
Option Explicit On
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports MNetCom
Friend Class CheetahCommandCenter
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Receives the reply text of most SendCommand calls; callers parse it with Substring(2) or
    ''' Split(" "), so it must be read right after the call that filled it.
    ''' </summary>
    Dim tmp_str As String
    Dim Tstamp As String
    ''' <summary>
    ''' Stays False until DataWin_Load ends; handlers that check it return early, so control values
    ''' set during loading send no commands and never draw before wg exists.
    ''' </summary>
    Dim Initialized As Boolean = False
    ''' <summary>
    ''' Set while cmbCheetahObjects_Changed copies server values into the InpRange controls, so
    ''' InpRange_ValueChanged does not send them straight back as SetInputRange commands.
    ''' </summary>
    Dim HoldInpRangeChange As Boolean = False
    ''' <summary>
    ''' Same guard for the Threshold scroll bars and Threshold_ValueChanged.
    ''' </summary>
    Dim HoldThresholdChange As Boolean = False
    ''' <summary>
    ''' Parallel lists: item i of each, and item i of cmbCheetahObjects, describe the same object;
    ''' item 0 is the "None" entry added in DataWin_Load.
    ''' </summary>
    Dim mCheetahObjectList As List(Of String)
    Dim mCheetahTypesList As List(Of String)
    ''' <summary>
    ''' Kept as fields so the delegates handed to the client stay referenced for as long as the form
    ''' exists.
    ''' </summary>
    Dim mNetcomTTCallback As MNC_TTCallback
    Dim mNetcomCSCCallback As MNC_CSCCallback

    ''' <summary>
    ''' After DataWin_Load this draws into bm, not onto the screen; each drawing path ends by
    ''' assigning bm to DataBox.Image so the result is shown.
    ''' </summary>
    Dim wg As System.Drawing.Graphics
    Public bm As Bitmap
    Public BPen As New System.Drawing.Pen(Color.Black)
    Public WPen As New System.Drawing.Pen(Color.White)
    Public RPen As New System.Drawing.Pen(Color.Red)
    Public GDPen As New System.Drawing.Pen(Color.Green)
    Public AutoClear As Boolean
    ''' <summary>
    ''' TTWavefrmUpdate draws the dotted threshold lines only while this is True and resets it after
    ''' each frame; clearing the box or changing a setting sets it again.
    ''' </summary>
    Public RedrawThresholds As Boolean
    ''' <summary>
    ''' Combo index of the open stream, -1 when none; only values above 0 lead to CloseStream, since
    ''' 0 is "None".
    ''' </summary>
    Dim curIndex As Integer = -1
    Dim curCheetahObject As String
    Dim curCheetahType As String
    ''' <summary>
    ''' AD count limits from -GetADRange; they scale the plot when autoscale is off and convert
    ''' thresholds and averaged peaks into input-range units.
    ''' </summary>
    Public MinAD As Double
    Public MaxAD As Double
    ''' <summary>
    ''' One entry per channel 0 to 3; a CSC object uses entry 0 only.
    ''' </summary>
    Public InpRange(3) As Double
    Public Threshold(3) As Double
    Public CheetahStarted As Boolean
    Public CheetahRecording As Boolean
    'This section of the code is used for setting the maximum value of a TT
    Public Const BUFFER As Short = 20
    ''' <summary>
    ''' BUFFER is the number of TT records averaged before each automatic range step; STEPCHANGE is
    ''' the size of one step.
    ''' </summary>
    Public Const STEPCHANGE As Short = 5
    ''' <summary>
    ''' Rows 0 to BUFFER-1 and columns 0 to 3 are the only parts the loops use, each row holding the
    ''' peaks of one TT record.
    ''' </summary>
    Public Allmaxs(BUFFER, 4) As Double
    Public MeanMax(4) As Double
    Public Allmins(BUFFER, 4) As Double
    Public MeanMin(4) As Double
    ''' <summary>
    ''' Row that the next TT record fills; wrapping back to 0 is what triggers averaging and range
    ''' adjustment.
    ''' </summary>
    Public Minmaxidx As Integer = 0
    ''' <summary>
    ''' CSCD holds raw CSC samples end to end for NBCSCbuffers records, and CSCDPlot the same
    ''' positions scaled to 0..1; CSCidx is the start of the next 512-sample record, always a
    ''' multiple of 512 below CSCMaxidx.
    ''' </summary>
    Dim CSCD() As Double
    Dim CSCDPlot() As Double
    Dim CSCidx As Integer
    Dim CSCMaxidx As Integer
    ''' <summary>
    ''' Samples per second, read with -GetSampleFrequency and refreshed from each CSC record; used
    ''' only to label TimeBase.
    ''' </summary>
    Dim SamplingFreq As Integer
    ''' <summary>
    ''' Signatures match TTWavefrmUpdate and CSCWavefrmUpdate so the callbacks can post them with
    ''' BeginInvoke.
    ''' </summary>
    Private Delegate Sub AsyncWavefrmUpdate(ByRef Data(,) As Short, ByRef Text As String, ByRef Params() As Integer)
    Private Delegate Sub AsyncCSCWavefrmUpdate(ByRef Data() As Short, ByRef Text As String, ByRef Params() As Integer)


    ''' <summary>
    ''' Runs on the UI thread. It writes the record's 512 samples into CSCD at Me.CSCidx, scales
    ''' them and draws that stretch, with the full CSCMaxidx samples spanning the box width, then
    ''' moves the write position on, wrapping to the left edge as a sweep. The local CSCidx is only
    ''' a loop counter and Me.CSCidx is the sweep position, so the two must not be swapped.
    ''' </summary>
    Private Sub CSCWavefrmUpdate(ByRef Data() As Short, ByRef Info As String, ByRef Params() As Integer)
        Dim CSCidx As Integer
        Dim DCoffset As Double
        Dim LS, MS As Double
        Dim Thr As Double
        t_label.Text = Info
        Dim dblWR As Double = DataBox.Width
        Dim dblHR As Double = DataBox.Height
        If AutoClearBox.Checked Then
            wg.Clear(Color.White)
        End If

        ' The sum of the new samples, divided by 512 later, is their mean, and that mean is
        ' subtracted from each plotted value to centre the trace when DCRemove is checked.
        DCoffset = 0
        ' With Me.CSCidx = 1024 the samples land in CSCD(1024) to CSCD(1535).
        For CSCidx = 0 To (512 - 1)
            CSCD(CSCidx + Me.CSCidx) = Data(CSCidx)
            If DCRemove.Checked Then
                DCoffset = DCoffset + Data(CSCidx)
            End If
        Next

        ' Autoscale scans all of CSCD, older records still on screen included; MS ends as the
        ' smallest sample and LS as the largest, from start values of 33000 and -33000.
        If AutoScaleBox.Checked Then
            MS = 33000
            LS = -MS
            For Each dblSample As Double In CSCD
                MS = Math.Min(MS, dblSample)
                LS = Math.Max(LS, dblSample)
            Next
        Else
            MS = MinAD : LS = MaxAD
        End If
        ' Threshold(0)/(2*InpRange(0)) is the threshold as a fraction of the full input span,
        ' rescaled by the AD span over the shown span and raised by 0.5 so zero sits mid-height;
        ' with Threshold 50, InpRange 100 and equal spans it gives 0.75.
        Thr = 0.5 + ((((Me.Threshold(0)) / (2 * Me.InpRange(0))) * (((MaxAD - MinAD) / (LS - MS)))))
        ' y = height - Thr*height puts larger values higher, so 0.75 is drawn a quarter of the way
        ' down.
        wg.DrawLine(GDPen, 0, CInt(dblHR - (Thr) * dblHR), CInt(dblWR), CInt(dblHR - (Thr) * dblHR))
        If LS > MS Then 'can't scale if the range is zero
            ' The white band, 550 samples wide from this record's start, erases the previous sweep
            ' just ahead of the new trace, and the red line at start+513 marks the sweep front.
            wg.FillRectangle(Brushes.White, CSng(Me.CSCidx * dblWR / CSCMaxidx), 0, CSng(550 * dblWR / CSCMaxidx), CSng(dblHR))
            wg.DrawLine(RPen, CSng((Me.CSCidx + 513) * dblWR / CSCMaxidx), 0, CSng((Me.CSCidx + 513) * dblWR / CSCMaxidx), CSng(dblHR))
            'Plot the values
            Me.CSCDPlot(Me.CSCidx) = ((Me.CSCD(Me.CSCidx) - MS - (DCoffset / 512)) / (LS - MS))
            For CSCidx = (Me.CSCidx + 1) To (Me.CSCidx + 511)
                Me.CSCDPlot(CSCidx) = ((Me.CSCD(CSCidx) - MS - (DCoffset / 512)) / (LS - MS))
                If SpikeDetect.Checked Then
                    ' With SpikeDetect on, a segment whose end point lies above the threshold
                    ' fraction Thr is drawn red.
                    If Me.CSCDPlot(CSCidx) > Thr Then
                        wg.DrawLine(RPen, CSng((CSCidx - 1) * dblWR / CSCMaxidx), CSng(dblHR - ((CSCDPlot(CSCidx - 1)) * dblHR)), CSng((CSCidx) * dblWR / CSCMaxidx), CSng(dblHR - ((CSCDPlot(CSCidx)) * dblHR)))
                    Else
                        wg.DrawLine(BPen, CSng((CSCidx - 1) * dblWR / CSCMaxidx), CSng(dblHR - ((CSCDPlot(CSCidx - 1)) * dblHR)), CSng((CSCidx) * dblWR / CSCMaxidx), CSng(dblHR - ((CSCDPlot(CSCidx)) * dblHR)))
                    End If
                Else
                    wg.DrawLine(BPen, CSng((CSCidx - 1) * dblWR / CSCMaxidx), CSng(dblHR - ((CSCDPlot(CSCidx - 1)) * dblHR)), CSng((CSCidx) * dblWR / CSCMaxidx), CSng(dblHR - ((CSCDPlot(CSCidx)) * dblHR)))
                End If
            Next
            ' With NBCSCbuffers at 4, CSCMaxidx is 2048 and the starts run 0, 512, 1024, 1536;
            ' then 1536+512 is not below 2048, so the sweep wraps to 0.
            If (Me.CSCidx + 512) < Me.CSCMaxidx Then
                Me.CSCidx = Me.CSCidx + 512
            Else
                Me.CSCidx = 0
                ' Shows the length of one full sweep: at 32000 samples a second, 1000*2048/32000
                ' gives "64 ms".
                TimeBase.Text = CStr(Math.Round((1000 * Me.CSCMaxidx) / Me.SamplingFreq, 1)) & " ms"
            End If
        End If
        DataBox.Image = bm
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. It places the four channels' 32 samples side by side in ValToPlot,
    ''' each channel scaled to 0..1 by its own range, and draws them as one line across four
    ''' quarter-width panels split by red lines. Params 0 to 3 are read as each channel's peak
    ''' maximum and 4 to 7 as its minimum; they feed autoscaling and the automatic input-range
    ''' adjustment.
    ''' </summary>
    Private Sub TTWavefrmUpdate(ByRef Data(,) As Short, ByRef Info As String, ByRef Params() As Integer)
        Dim i As Integer
        Dim ich As Integer
        Dim LS, MS As Double
        ' 128 slots are drawn; when a channel has LS <= MS its 32 samples are skipped without
        ' advancing idx, so later channels shift left and the last slots stay 0, at the bottom
        ' edge.
        Dim ValToPlot(128) As Double
        Dim idx As Integer = 0
        t_label.Text = Info
        If AutoClearBox.Checked Then
            wg.Clear(System.Drawing.Color.White)
            Me.RedrawThresholds = True
        End If

        Dim dblWR As Double = DataBox.Width
        Dim dblHR As Double = DataBox.Height
        'I was unable to find a function that retrieves the maximum value for Cheetah. 
        'The only way found (shown below) was a parameter in the TTRec record
        For ich = 0 To 3
            ' Autoscale uses each record's own peaks, so the scale changes every frame and the
            ' threshold lines are redrawn every frame too.
            If (AutoScaleBox.Checked) Then
                MS = System.Convert.ToDouble(Params((ich + 4)))
                LS = System.Convert.ToDouble(Params(ich))
                Me.RedrawThresholds = True
            Else
                MS = Me.MinAD : LS = Me.MaxAD
            End If
            If LS > MS Then 'can't scale if they're the same
                For i = 0 To 31 'this is a 32 sample 
                    ' With MS -100 and LS 300, a sample of 100 gives (100+100)/400 = 0.5, drawn at
                    ' mid-height.
                    ValToPlot(idx) = ((System.Convert.ToDouble(Data(i, ich)) - MS) / (LS - MS))
                    idx += 1
                Next
            End If
            If Me.RedrawThresholds Then
                Dim Thr As Double
                ' Same conversion as the CSC plot, per channel; each line spans only its own
                ' channel's quarter of the width.
                Thr = 0.5 + ((((Me.Threshold(ich)) / (2 * Me.InpRange(ich))) * (((MaxAD - MinAD) / (LS - MS)))))
                wg.DrawLine(Me.GDPen, CSng(ich * 32 * dblWR / 128), CSng(dblHR - (Thr) * dblHR), CSng((ich + 1) * 32 * dblWR / 128), CSng(dblHR - (Thr) * dblHR))
            End If
        Next
        ' Thresholds are drawn once after each clear unless autoscale sets the flag again next
        ' frame.
        Me.RedrawThresholds = False
        'This section of code is used for adjusting the input ranges.
        'Once the buffer is full, it averages the maximum and minimum of each channel
        'and steps the input range down or up accordingly
        If Adjustbox.Checked Then
            For ich = 0 To 3
                ' The record's peaks are stored at row Minmaxidx; after the row at BUFFER-1 (the
                ' twentieth record) the index wraps and the averages below are computed.
                Allmaxs(Minmaxidx, ich) = Params(ich)
                Allmins(Minmaxidx, ich) = Params((ich + 4))
            Next ich
            If Minmaxidx < BUFFER - 1 Then
                Minmaxidx += 1
            Else
                Minmaxidx = 0
                'Calculate the Mean value of all local maximum
                For ich = 0 To 3
                    MeanMax(ich) = 0
                    MeanMin(ich) = 0
                    For i = 0 To (BUFFER - 1)
                        MeanMax(ich) = MeanMax(ich) + Allmaxs(i, ich)
                        MeanMin(ich) = MeanMin(ich) + Allmins(i, ich)
                    Next i
                    ' Converts mean AD peaks into input-range units: a mean max of 16000 with
                    ' MaxAD 32000 and range 100 gives 50, and a mean min of -16000 with MinAD
                    ' -32000 gives -50, so MeanMin comes out negative.
                    MeanMax(ich) = ((MeanMax(ich) / BUFFER) / Me.MaxAD) * Me.InpRange(ich)
                    MeanMin(ich) = ((-(MeanMin(ich)) / BUFFER) / Me.MinAD) * Me.InpRange(ich)
                Next ich
                ' Shows each channel's mean max and mean min joined with no separator between
                ' them, channels split by " * ".
                MessageArea.Text = "Averages: " & CStr(MeanMax(0)) & CStr(MeanMin(0)) & " " & "*" & " " & CStr(MeanMax(1)) & CStr(MeanMin(1)) & " " & "*" & " " & CStr(MeanMax(2)) & CStr(MeanMin(2)) & " " & "*" & " " & CStr(MeanMax(3)) & CStr(MeanMin(3)) & " " & "*" & " "

                ' Each step below goes through InpRange_ValueChanged, which keeps InpRange() and
                ' the acquisition system in step with the controls.
                ' Shrink by STEPCHANGE when the averaged peaks stay inside half the range. For
                ' example, at range 100 a MeanMax of 40 (below 50) gives 95.
                If MeanMax(0) < (0.5 * (Me.InpRange1.Value)) Or MeanMin(0) > (-(0.5) * (Me.InpRange1.Value)) Then
                    InpRange1.Value -= STEPCHANGE
                End If
                If MeanMax(1) < (0.5 * (Me.InpRange2.Value)) Or MeanMin(1) > (-(0.5) * (Me.InpRange2.Value)) Then
                    InpRange2.Value -= STEPCHANGE
                End If
                If MeanMax(2) < (0.5 * (Me.InpRange3.Value)) Or MeanMin(2) > (-(0.5) * (Me.InpRange3.Value)) Then
                    InpRange3.Value -= STEPCHANGE
                End If
                If MeanMax(3) < (0.5 * (Me.InpRange4.Value)) Or MeanMin(3) > (-(0.5) * (Me.InpRange4.Value)) Then
                    InpRange4.Value -= STEPCHANGE
                End If
                ' Grows by 2*STEPCHANGE when an averaged peak goes beyond the range: at range 100,
                ' a MeanMax of 110 gives 110. A shrink and a grow can both apply to one channel in
                ' the same pass.
                If MeanMax(0) > (1 * (Me.InpRange1.Value)) Or MeanMin(0) < (-1 * (Me.InpRange1.Value)) Then
                    InpRange1.Value += 2 * STEPCHANGE
                End If
                If MeanMax(1) > (1 * (Me.InpRange2.Value)) Or MeanMin(1) < (-1 * (Me.InpRange2.Value)) Then
                    InpRange2.Value += 2 * STEPCHANGE
                End If
                If MeanMax(2) > (1 * (Me.InpRange3.Value)) Or MeanMin(2) < (-1 * (Me.InpRange3.Value)) Then
                    InpRange3.Value += 2 * STEPCHANGE
                End If
                If MeanMax(3) > (1 * (Me.InpRange4.Value)) Or MeanMin(3) < (-1 * (Me.InpRange4.Value)) Then
                    InpRange4.Value += 2 * STEPCHANGE
                End If
            End If
        End If
        ' Joins the 128 points into one line, point i at x = i*width/128.
        For i = 1 To 127
            wg.DrawLine(Me.BPen, CSng((i - 1) * dblWR / 128), CSng(dblHR - ValToPlot(i - 1) * dblHR), CSng(i * dblWR / 128), CSng(dblHR - ValToPlot(i) * dblHR))
        Next
        ' Red dividers at a quarter, a half and three quarters of the width mark the channel
        ' borders.
        For i = 1 To 3
            wg.DrawLine(Me.RPen, CSng(i * 32 * dblWR / 128), 0, CSng(i * 32 * dblWR / 128), CSng(dblHR))
        Next
        DataBox.Image = bm
    End Sub
    ''' <summary>
    ''' Resizes the CSC sweep to 512 samples per buffer, e.g. 3 buffers give 1536. ReDim Preserve
    ''' gives CSCMaxidx+1 elements and keeps samples already stored, then the sweep restarts at the
    ''' left edge of a cleared box.
    ''' </summary>
    Private Sub NBCSCbuffers_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NBCSCbuffers.ValueChanged
        If Not Me.Initialized Then Return
        Me.CSCMaxidx = 512 * Me.NBCSCbuffers.Value
        Me.CSCidx = 0
        ReDim Preserve CSCD(CSCMaxidx)
        ReDim Preserve CSCDPlot(CSCMaxidx)
        TimeBase.Text = CStr(Math.Round((1000 * Me.CSCMaxidx) / Me.SamplingFreq, 1)) & " ms"
        wg.Clear(System.Drawing.Color.White)
    End Sub

    Private Sub DataWin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The combo box is filled while this is False, so setting SelectedIndex to 0 below does
        ' not open a stream.
        Me.Initialized = False
        ConnectToCheetah.mNetComClient.SendCommand("-GetTimeStamp", tmp_str)
        ' The reply text after its first two characters is shown as the server timestamp.
        Me.Tstamp = tmp_str.Substring(2)
        t_label.Text = Me.Tstamp

        Me.mCheetahObjectList = New List(Of String)
        Me.mCheetahTypesList = New List(Of String)

        ' On success "None" goes first in both lists so combo indexes stay equal to list indexes.
        If (ConnectToCheetah.mNetComClient.GetDASObjectsAndTypes(Me.mCheetahObjectList, Me.mCheetahTypesList) = True) Then
            Me.mCheetahObjectList.Insert(0, "None")
            Me.mCheetahTypesList.Insert(0, "None")
            For Each obj As String In Me.mCheetahObjectList
                Me.cmbCheetahObjects.Items.Add(obj)
            Next obj
            Me.cmbCheetahObjects.SelectedIndex = 0

            ' Audio starts muted on both sides, and AudioBox is unchecked to match.
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioMute 0 Left On", tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioMute 0 Right On", tmp_str)
            AudioBox.Checked = False
        Else
            MsgBox("Retrieval of Cheetah objects and types failed.  List must be refreshed.", DataMngmnt.ErrorMsgBoxStyle, "NetCom Error")
        End If

        ' The screen Graphics clears the visible box once; wg is then replaced by a Graphics on
        ' bm, sized to the box at load time, so all later drawing goes into bm.
        wg = (Me.DataBox.CreateGraphics)
        wg.Clear(System.Drawing.Color.White)
        bm = New Bitmap(Me.DataBox.Width, Me.DataBox.Height)
        wg = Graphics.FromImage(bm)
        ' Dotted green pen used for threshold lines.
        Me.GDPen.DashStyle = Drawing2D.DashStyle.Dot
        Me.GDPen.Width = 1
        Me.RedrawThresholds = False

        ' State is polled now and every 10 seconds by CheckTimer.
        UpdateCheetahDASState()
        CheckTimer.Interval = 10000
        CheckTimer.Enabled = True
        ' Initialized is still False here, so TTAudioVolume_Changed returns early and the two
        ' commands below set the server volume themselves.
        TTAudioVolume.Value = 1
        ConnectToCheetah.mNetComClient.SendCommand("-SetAudioVolume 0 Left 99", tmp_str)
        ConnectToCheetah.mNetComClient.SendCommand("-SetAudioVolume 0 Right 99", tmp_str)
        Me.Initialized = True

    End Sub
    ''' <summary>
    ''' Lower-cases the reply after its first two characters and sets the start/stop and record
    ''' buttons and the CheetahStarted and CheetahRecording flags to match. A reply other than idle,
    ''' acquiring or recording leaves everything unchanged. The click handlers use these flags to
    ''' decide whether to start or stop.
    ''' </summary>
    Private Sub UpdateCheetahDASState()
        ConnectToCheetah.mNetComClient.SendCommand("-GetDASState", tmp_str)
        Select Case LCase(tmp_str.Substring(2))
            Case "idle"
                Me.CheetahStartStop.BackColor = Color.Orange
                Me.CheetahStartStop.Text = "ACQ"
                Me.CheetahStarted = False
                Me.CheetahRecording = False
                Me.CheetahRecord.BackColor = Color.Orange
            Case "acquiring"
                Me.CheetahStartStop.BackColor = Color.LightGreen
                Me.CheetahStartStop.Text = "Stop"
                Me.CheetahStarted = True
                Me.CheetahRecording = False
                Me.CheetahRecord.BackColor = Color.Orange
            Case "recording"
                Me.CheetahStartStop.BackColor = Color.LightGreen
                Me.CheetahStartStop.Text = "Stop"
                Me.CheetahStarted = True
                Me.CheetahRecord.BackColor = Color.LightGreen
                Me.CheetahRecording = True
        End Select


    End Sub

    ''' <summary>
    ''' Closes the open stream, if any, when the form closes; index 0 ("None") and -1 have no
    ''' stream.
    ''' </summary>
    Private Sub DataWin_Close(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.FormClosed

        If Not Me.Initialized Then Return

        If (CInt(curIndex) > 0) Then
            If (ConnectToCheetah.mNetComClient.CloseStream(Me.curCheetahObject) = False) Then
                MessageBox.Show(Me, "Could not close stream for ObjectName: " & Me.curCheetahObject & " Type: " & Me.curCheetahType, "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            Me.curIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Called by the NetCom client with the registered form as sender. It takes the record's sample
    ''' and parameter arrays and posts them with BeginInvoke to TTWavefrmUpdate, so drawing and
    ''' control access run on the UI thread; it returns without waiting for the drawing.
    ''' </summary>
    Private Sub NetComCallbackTT(ByVal sender As Object, ByVal records As MTTRec, ByVal numRecords As Integer, ByVal objectName As String)

        Dim dawin As CheetahCommandCenter = CType(sender, CheetahCommandCenter)
        Dim snData As Short(,) = New Short(32, 4) {}
        Dim dnParams(8) As Integer
        Dim str As String = "Received TT Record For: " & objectName & " at time: " & records.qwTimeStamp.ToString()
        snData = records.snData
        dnParams = records.dnParams

        Dim cdel As New AsyncWavefrmUpdate(AddressOf TTWavefrmUpdate)
        DataBox.BeginInvoke(cdel, New Object() {snData, str, dnParams})

    End Sub
    ''' <summary>
    ''' Packs the record's channel number, sampling rate and valid sample count into dnParams, keeps
    ''' SamplingFreq equal to the record's rate, and posts the 512 samples to CSCWavefrmUpdate on
    ''' the UI thread.
    ''' </summary>
    Private Sub NetComCallbackCSC(ByVal sender As Object, ByVal records As MCRRec, ByVal numRecords As Integer, ByVal objectName As String)

        Dim dawin As CheetahCommandCenter = CType(sender, CheetahCommandCenter)
        Dim snData As Array = Array.CreateInstance(GetType(Short), 512)
        Dim dnParams(8) As Integer
        Dim str As String = "Received CSC Record For: " & objectName & " at time: " & records.qwTimeStamp.ToString()
        snData = records.snSamples
        dnParams(1) = CInt(records.dwChannelNum)
        dnParams(2) = CInt(records.dwSampleFreq)
        If Not Me.SamplingFreq = records.dwSampleFreq Then
            Me.SamplingFreq = CInt(records.dwSampleFreq)
        End If
        dnParams(3) = CInt(records.dwNumValidSamples)
        dnParams(4) = 0
        Dim cdel As New AsyncCSCWavefrmUpdate(AddressOf CSCWavefrmUpdate)
        DataBox.BeginInvoke(cdel, New Object() {snData, str, dnParams})

    End Sub
    ''' <summary>
    ''' Closes the current stream, then picks a branch by the selected name: "TT" is tested before
    ''' "CSC", so a name containing both is handled as TT. Each branch opens the stream and reads AD
    ''' range, input ranges, thresholds and sampling rate into the fields and controls that the
    ''' plotting methods use.
    ''' </summary>
    Private Sub cmbCheetahObjects_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCheetahObjects.SelectedIndexChanged

        Dim idx As Integer = Me.cmbCheetahObjects.SelectedIndex
        If Not Me.Initialized Then Return

        If (CInt(curIndex) > 0) Then
            If (ConnectToCheetah.mNetComClient.CloseStream(Me.curCheetahObject) = False) Then
                MessageBox.Show(Me, "Could not close stream for ObjectName: " & Me.curCheetahObject & " Type: " & Me.curCheetahType, "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            Me.curIndex = -1
        End If
        ' VB "And" evaluates both sides, so the list is indexed even when idx is not above 0.
        If idx > 0 And InStr(mCheetahObjectList.Item(idx), "TT") > 0 Then  'TT data selected
            Me.curCheetahObject = Me.mCheetahObjectList.Item(idx)
            Me.curCheetahType = Me.mCheetahTypesList.Item(idx)
            Me.curIndex = idx
            If (ConnectToCheetah.mNetComClient.OpenStream(Me.curCheetahObject) = False) Then
                MessageBox.Show(Me, "Could not open stream for ObjectName: " & Me.curCheetahObject & " Type: " & Me.curCheetahType, "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            ConnectToCheetah.mNetComClient.SendCommand("-GetADRange " & (Me.curCheetahObject), tmp_str)
            ' The reply is split on spaces, with field 1 read as the maximum AD count and field 2
            ' as the minimum.
            Dim tmp() As String = tmp_str.Split(" ")
            Me.MinAD = Double.Parse(tmp(2))
            Me.MaxAD = Double.Parse(tmp(1))

            ConnectToCheetah.mNetComClient.SendCommand("-GetInputRange " & (Me.curCheetahObject), tmp_str)
            InputRangeLabel.Text = tmp_str.Substring(2)
            tmp = tmp_str.Split(" ")
            ' Fields 1 to 4 of the reply are the four channel ranges; the Hold flag keeps these
            ' control writes from being sent back.
            Me.HoldInpRangeChange = True
            For i = 0 To 3
                Me.InpRange(i) = Double.Parse(tmp(i + 1))
                If (i = 0) Then
                    InpRange1.Value = Me.InpRange(i)
                    InpRange1.Enabled = True
                End If
                If (i = 1) Then
                    InpRange2.Value = Me.InpRange(i)
                    InpRange2.Enabled = True
                End If
                If (i = 2) Then
                    InpRange3.Value = Me.InpRange(i)
                    InpRange3.Enabled = True
                End If
                If (i = 3) Then
                    InpRange4.Value = Me.InpRange(i)
                    InpRange4.Enabled = True
                End If
            Next
            Me.HoldInpRangeChange = False


            ConnectToCheetah.mNetComClient.SendCommand("-GetSpikeThreshold  " & (Me.curCheetahObject), tmp_str)
            ThresholdLabel.Text = tmp_str.Substring(2)
            tmp = tmp_str.Split(" ")
            ' Fields 1 to 4 are the four channel thresholds; each scroll bar's maximum is set to
            ' 500.
            Me.HoldThresholdChange = True
            For i = 0 To 3
                Me.Threshold(i) = Double.Parse(tmp(i + 1))
                If (i = 0) Then
                    Threshold_1.Value = Me.Threshold(i)
                    Threshold_1.Enabled = True
                    Threshold_1.Maximum = 500
                End If
                If (i = 1) Then
                    Threshold_2.Value = Me.Threshold(i)
                    Threshold_2.Enabled = True
                    Threshold_2.Maximum = 500
                End If
                If (i = 2) Then
                    Threshold_3.Value = Me.Threshold(i)
                    Threshold_3.Enabled = True
                    Threshold_3.Maximum = 500
                End If
                If (i = 3) Then
                    Threshold_4.Value = Me.Threshold(i)
                    Threshold_4.Enabled = True
                    Threshold_4.Maximum = 500
                End If
            Next
            Me.HoldThresholdChange = False
            ' The new thresholds are drawn on the next TT frame after the clear below.
            Me.RedrawThresholds = True

            wg.Clear(System.Drawing.Color.White)
            Me.DataBox.Image = bm

            ' Routes audio to this object and enables all four channel streams on both sides,
            ' checking Audio1 to Audio4 to match; when a box changes, its handler sends the same
            ' command again.
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioSource 0 Left " & (Me.curCheetahObject), tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioSource 0 Right " & (Me.curCheetahObject), tmp_str)
            Audio1.Checked = True : Audio1.Enabled = True
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 0 True", tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 0 True", tmp_str)
            Audio2.Checked = True : Audio2.Enabled = True
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 1 True", tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 1 True", tmp_str)
            Audio3.Checked = True : Audio3.Enabled = True
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 2 True", tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 2 True", tmp_str)
            Audio4.Checked = True : Audio4.Enabled = True
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 3 True", tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 3 True", tmp_str)

            ConnectToCheetah.mNetComClient.SendCommand("-GetSampleFrequency " & (Me.curCheetahObject), tmp_str)
            tmp = tmp_str.Split(" ")
            Me.SamplingFreq = CInt(Double.Parse(tmp(1)))
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioSource 0 Left " & (Me.curCheetahObject), tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioSource 0 Right " & (Me.curCheetahObject), tmp_str)
            NBCSCbuffers.Enabled = False
            ' One TT frame is 32 samples, so 32000/SamplingFreq gives its length in ms, e.g. 1 ms
            ' at 32000 Hz; NBCSCbuffers is disabled because only the CSC sweep uses it.
            TimeBase.Text = CStr(Math.Round(32000 / Me.SamplingFreq, 0)) & " ms"

        ElseIf idx > 0 And InStr(mCheetahObjectList.Item(idx), "CSC") > 0 Then  'CSC data selected
            Me.curCheetahObject = Me.mCheetahObjectList.Item(idx)
            Me.curCheetahType = Me.mCheetahTypesList.Item(idx)
            Me.curIndex = idx
            If (ConnectToCheetah.mNetComClient.OpenStream(Me.curCheetahObject) = False) Then
                MessageBox.Show(Me, "Could not open stream for ObjectName: " & Me.curCheetahObject & " Type: " & Me.curCheetahType, "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

            ConnectToCheetah.mNetComClient.SendCommand("-GetADRange " & (Me.curCheetahObject), tmp_str)
            Dim tmp() As String = tmp_str.Split(" ")
            Me.MinAD = Double.Parse(tmp(2))
            Me.MaxAD = Double.Parse(tmp(1))

            ConnectToCheetah.mNetComClient.SendCommand("-GetInputRange " & (Me.curCheetahObject), tmp_str)
            InputRangeLabel.Text = tmp_str.Substring(2)
            tmp = tmp_str.Split(" ")
            Me.HoldInpRangeChange = True
            ' A CSC object has one range, read from field 1; the controls for channels 2 to 4 are
            ' disabled.
            Me.InpRange(0) = Double.Parse(tmp(1))
            InpRange1.Value = Me.InpRange(0)
            InpRange2.Enabled = False
            Threshold_2.Enabled = False
            InpRange3.Enabled = False
            Threshold_3.Enabled = False
            InpRange4.Enabled = False
            Threshold_4.Enabled = False
            Me.HoldInpRangeChange = False
            Me.HoldThresholdChange = True
            Threshold_1.Enabled = True
            ' The CSC threshold is capped at the input range and starts one below it, e.g. range
            ' 100 gives 99. Its Value is set after HoldThresholdChange is cleared, so
            ' Threshold_ValueChanged runs and updates the label.
            Threshold_1.Maximum = CInt(Me.InpRange(0))
            Threshold_2.Enabled = False
            Threshold_3.Enabled = False
            Threshold_4.Enabled = False
            Me.HoldThresholdChange = False
            Me.Threshold(0) = Me.InpRange(0) - 1
            Threshold_1.Value = CInt(Me.InpRange(0) - 1)

            ConnectToCheetah.mNetComClient.SendCommand("-GetSampleFrequency " & (Me.curCheetahObject), tmp_str)
            tmp = tmp_str.Split(" ")
            Me.SamplingFreq = CInt(Double.Parse(tmp(1)))

            ' Sizes the sweep buffers exactly as NBCSCbuffers_ValueChanged does and restarts the
            ' sweep at 0.
            Me.CSCMaxidx = 512 * Me.NBCSCbuffers.Value
            Me.CSCidx = 0
            ReDim Preserve CSCD(CSCMaxidx)
            ReDim Preserve CSCDPlot(CSCMaxidx)
            NBCSCbuffers.Enabled = True
            wg.Clear(System.Drawing.Color.White)
            Me.DataBox.Image = bm

            Audio1.Enabled = True
            Audio2.Enabled = False
            Audio3.Enabled = False
            Audio4.Enabled = False
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioSource 0 Left " & (Me.curCheetahObject), tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioSource 0 Right " & (Me.curCheetahObject), tmp_str)

        ElseIf idx = 0 And InStr(mCheetahObjectList.Item(idx), "None") > 0 Then 'None Selected
            wg.Clear(System.Drawing.Color.White)
            Me.DataBox.Image = bm
            Me.RedrawThresholds = True
        Else  'some other data objedct
            MessageBox.Show(Me, "Display of this type of data not yet implemented")
            curIndex = -1
        End If
    End Sub

    Private Sub ClearWG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearWG.Click
        wg.Clear(System.Drawing.Color.White)
        Me.RedrawThresholds = True
        Me.DataBox.Image = bm

    End Sub

    ''' <summary>
    ''' A change in scaling makes the old trace wrong, so the box is cleared and the thresholds are
    ''' redrawn.
    ''' </summary>
    Private Sub AutoScaleBox_Changed(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles _
                    AutoScaleBox.CheckedChanged
        wg.Clear(System.Drawing.Color.White)
        Me.RedrawThresholds = True
        Me.DataBox.Image = bm

    End Sub

    ''' <summary>
    ''' The sender's name picks the channel. A value whose magnitude exceeds that channel's input
    ''' range returns early, leaving Threshold unchanged. For TT the four scroll values are sent
    ''' together only when all are positive; a CSC threshold is sent nowhere and is used only by
    ''' CSCWavefrmUpdate.
    ''' </summary>
    Private Sub Threshold_ValueChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles _
                Threshold_1.ValueChanged, Threshold_2.ValueChanged, _
                Threshold_3.ValueChanged, Threshold_4.ValueChanged

        If Not Me.Initialized Or IsNothing(Me.curCheetahObject) Or Me.HoldThresholdChange Then Return
        Dim ich As Integer
        Dim idx As Integer = Me.cmbCheetahObjects.SelectedIndex
        Select Case DirectCast(sender, HScrollBar).Name
            Case Threshold_1.Name
                ich = 1
                If Math.Abs(Threshold_1.Value) > Me.InpRange(ich - 1) Then
                    Return
                Else
                    Me.Threshold(ich - 1) = Threshold_1.Value
                End If
            Case Threshold_2.Name
                ich = 2
                If Math.Abs(Threshold_2.Value) > Me.InpRange(ich - 1) Then
                    Return
                Else
                    Me.Threshold(ich - 1) = Threshold_2.Value
                End If
            Case Threshold_3.Name
                ich = 3
                If Math.Abs(Threshold_3.Value) > Me.InpRange(ich - 1) Then
                    Return
                Else
                    Me.Threshold(ich - 1) = Threshold_3.Value
                End If
            Case Threshold_4.Name
                ich = 4
                If Math.Abs(Threshold_4.Value) > Me.InpRange(ich - 1) Then
                    Return
                Else
                    Me.Threshold(ich - 1) = Threshold_4.Value
                End If
        End Select
        'Send the command to update channel
        Dim tmp_str As String
        ' InStr returns the match position, and any nonzero position counts as True.
        If InStr(Me.mCheetahObjectList.Item(idx), "TT") Then 'a tt object
            If Threshold_1.Value > 0 And Threshold_2.Value > 0 And Threshold_3.Value > 0 And Threshold_4.Value > 0 Then
                tmp_str = ("-SetSpikeThreshold  " & (Me.curCheetahObject)) & " " & CStr(Threshold_1.Value) & " " & CStr(Threshold_2.Value) & " " & CStr(Threshold_3.Value) & " " & CStr(Threshold_4.Value)
                ConnectToCheetah.mNetComClient.SendCommand(tmp_str, Me.tmp_str)
                MessageArea.Text = Me.tmp_str
                Me.ThresholdLabel.Text = CStr(Threshold_1.Value) & " " & CStr(Threshold_2.Value) & " " & CStr(Threshold_3.Value) & " " & CStr(Threshold_4.Value)
                wg.Clear(System.Drawing.Color.White)
                Me.RedrawThresholds = True
                Me.DataBox.Image = bm
            End If
        ElseIf InStr(Me.mCheetahObjectList.Item(idx), "CSC") Then
            If Threshold_1.Value > 0 Then
                Me.ThresholdLabel.Text = CStr(Threshold_1.Value)
                wg.Clear(System.Drawing.Color.White)
                Me.RedrawThresholds = True
                Me.DataBox.Image = bm
            End If
        End If
    End Sub

    ''' <summary>
    ''' For TT, the sender's channel entry in InpRange is updated and all four control values go out
    ''' in one SetInputRange. For CSC, only InpRange1 is acted on: its single value is sent and it
    ''' becomes the new maximum of Threshold_1.
    ''' </summary>
    Private Sub InpRange_ValueChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles _
                InpRange1.ValueChanged, InpRange2.ValueChanged, _
                InpRange3.ValueChanged, InpRange4.ValueChanged

        If Not Me.Initialized Or IsNothing(Me.curCheetahObject) Or Me.HoldInpRangeChange Then Return
        Dim ich As Integer
        Dim tmp_str As String
        Dim idx As Integer = Me.cmbCheetahObjects.SelectedIndex
        If InStr(mCheetahObjectList.Item(idx), "TT") Then

            Select Case DirectCast(sender, NumericUpDown).Name
                Case InpRange1.Name
                    ich = 1
                    Me.InpRange(ich - 1) = CDbl(InpRange1.Value)
                Case InpRange2.Name
                    ich = 2
                    Me.InpRange(ich - 1) = CDbl(InpRange2.Value)
                Case InpRange3.Name
                    ich = 3
                    Me.InpRange(ich - 1) = CDbl(InpRange3.Value)
                Case InpRange4.Name
                    ich = 4
                    Me.InpRange(ich - 1) = CDbl(InpRange4.Value)
            End Select
            ' The product is positive only when no range is zero and an even number are negative;
            ' with 100, 100, 100, 0 nothing is sent, though InpRange was already updated above.
            If (InpRange1.Value * InpRange2.Value * InpRange3.Value * InpRange4.Value) > 0 Then
                'Send the command to update channel
                tmp_str = ("-SetInputRange  " & (Me.curCheetahObject)) & " " & CStr(InpRange1.Value) & " " & CStr(InpRange2.Value) & " " & CStr(InpRange3.Value) & " " & CStr(InpRange4.Value)
                ConnectToCheetah.mNetComClient.SendCommand(tmp_str, Me.tmp_str)
                Me.InputRangeLabel.Text = CStr(InpRange1.Value) & " " & CStr(InpRange2.Value) & " " & CStr(InpRange3.Value) & " " & CStr(InpRange4.Value)
                wg.Clear(System.Drawing.Color.White)
                Me.RedrawThresholds = True
                Me.DataBox.Image = bm
            End If
        ElseIf InStr(Me.mCheetahObjectList.Item(idx), "CSC") Then
            Select Case DirectCast(sender, NumericUpDown).Name
                Case InpRange1.Name
                    Me.InpRange(0) = CDbl(InpRange1.Value)
                    tmp_str = ("-SetInputRange  " & (Me.curCheetahObject)) & " " & CStr(InpRange1.Value)
                    ConnectToCheetah.mNetComClient.SendCommand(tmp_str, Me.tmp_str)
                    Me.InputRangeLabel.Text = CStr(InpRange1.Value)
                    Threshold_1.Maximum = CInt(Me.InpRange(0))
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Chooses start or stop from the last polled state, then polls again so the button shows the
    ''' server's reply.
    ''' </summary>
    Private Sub StartStopCheetah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheetahStartStop.Click
        If Not (Me.CheetahStarted) Then
            ConnectToCheetah.mNetComClient.SendCommand("-StartAcquisition", Me.tmp_str)
        Else
            ConnectToCheetah.mNetComClient.SendCommand("-StopAcquisition", Me.tmp_str)
        End If
        UpdateCheetahDASState()
    End Sub

    ''' <summary>
    ''' Recording is toggled only while acquisition runs; otherwise a prompt is shown.
    ''' </summary>
    Private Sub RecordCheetah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheetahRecord.Click
        If (Me.CheetahStarted) Then
            If Not (Me.CheetahRecording) Then
                ConnectToCheetah.mNetComClient.SendCommand("-StartRecording", Me.tmp_str)
            Else
                ConnectToCheetah.mNetComClient.SendCommand("-StopRecording", Me.tmp_str)
            End If
        Else
            Me.MessageArea.Text = "Start Cheetah Before Recording..."
        End If
        UpdateCheetahDASState()
    End Sub

    ''' <summary>
    ''' Sends the typed text as it stands as a command, shows the reply and empties the box.
    ''' </summary>
    Private Sub SendComButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendComButton.Click
        Dim tmp_str As String
        If Me.Command.Text <> "" Then
            tmp_str = "-SendLynxSXCommand AcqSystem1 " & Me.Command.Text
            ConnectToCheetah.mNetComClient.SendCommand(Me.Command.Text, Me.tmp_str)
            Me.MessageArea.Text = Me.tmp_str
            Me.Command.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Every 10 seconds the message area is cleared and the state refreshed, so messages stay at
    ''' most until the next tick.
    ''' </summary>
    Private Sub CheckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTimer.Tick
        MessageArea.Text = "" 'Clear the Message Area
        UpdateCheetahDASState()
    End Sub

    ''' <summary>
    ''' Sets the current object fields from the combo selection, then mutes both sides when
    ''' unchecked and unmutes them when checked.
    ''' </summary>
    Private Sub AudioBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioBox.CheckedChanged
        Dim idx As Integer = Me.cmbCheetahObjects.SelectedIndex
        Me.curCheetahObject = Me.mCheetahObjectList.Item(idx)
        Me.curCheetahType = Me.mCheetahTypesList.Item(idx)
        Me.curIndex = idx
        If AudioBox.Checked = False Then
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioMute 0 Left On", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioMute 0 Right On", Me.tmp_str)
        Else
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioMute 0 Left Off", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioMute 0 Right Off", Me.tmp_str)
        End If
    End Sub
    ''' <summary>
    ''' Audio1 to Audio4 switch channel streams 0 to 3 on both the left and right side.
    ''' </summary>
    Private Sub Audio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Audio1.CheckedChanged
        If Audio1.Checked = False Then
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 0 False", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 0 False", Me.tmp_str)
        Else
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 0 True", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 0 True", Me.tmp_str)
        End If
    End Sub

    Private Sub Audio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Audio2.CheckedChanged
        If Audio2.Checked = False Then
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 1 False", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 1 False", Me.tmp_str)
        Else
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 1 True", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 1 True", Me.tmp_str)
        End If
    End Sub

    Private Sub Audio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Audio3.CheckedChanged
        If Audio3.Checked = False Then
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 2 False", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 2 False", Me.tmp_str)
        Else
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 2 True", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 2 True", Me.tmp_str)
        End If
    End Sub
    Private Sub Audio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Audio4.CheckedChanged
        If Audio4.Checked = False Then
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 3 False", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 3 False", Me.tmp_str)
        Else
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Left 3 True", Me.tmp_str)
            ConnectToCheetah.mNetComClient.SendCommand("-SetAudioStreamEnabled 0 Right 3 True", Me.tmp_str)
        End If
    End Sub
    ''' <summary>
    ''' Sends the slider value as the volume for both sides once loading is done.
    ''' </summary>
    Private Sub TTAudioVolume_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTAudioVolume.ValueChanged
        If Not Me.Initialized Then Return
        ConnectToCheetah.mNetComClient.SendCommand("-SetAudioVolume 0 Left " & TTAudioVolume.Value.ToString, Me.tmp_str)
        ConnectToCheetah.mNetComClient.SendCommand("-SetAudioVolume 0 Right " & TTAudioVolume.Value.ToString, Me.tmp_str)

    End Sub
    Private Sub TTAudioVolume_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles TTAudioVolume.Scroll
        If Not Me.Initialized Then Return
    End Sub


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Sets the client log file in the application's start folder and registers both callbacks with
    ''' the form as sender. Streams open only from cmbCheetahObjects_Changed, after DataWin_Load has
    ''' created bm and wg.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        If (ConnectToCheetah.mNetComClient.SetLogFileName((System.Windows.Forms.Application.StartupPath.ToString() & "\LabbookNetComStreamsLogfile.txt")) = False) Then
            MessageBox.Show(Me, "Call to set the logfile name failed", "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

        mNetcomTTCallback = AddressOf Me.NetComCallbackTT
        ConnectToCheetah.mNetComClient.SetCallbackFunctionTT(mNetcomTTCallback, Me)

        mNetcomCSCCallback = AddressOf Me.NetComCallbackCSC
        ConnectToCheetah.mNetComClient.SetCallbackFunctionCSC(mNetcomCSCCallback, Me)

    End Sub

#End Region


End Class
