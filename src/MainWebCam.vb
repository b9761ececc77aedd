Imports System.Windows.Forms
Imports System.Drawing
Imports DirectX.Capture

Public Class MainWebCam
    Private CamIndex As Integer = -1

    ' Direct X variables.
    Private captureX As Capture
    Private filtersX As Filters

    Private Devnb As Integer = 0

    Private RecStartTime As Date 'Start time when recording in progress

    Private Initialized As Boolean 'set to true after adding connected cameras

    Private g As Graphics
    Private TextSize As New SizeF
    Private bm As Bitmap
    Private RegFont As Font = New Font("Times New Roman", 12, FontStyle.Bold, GraphicsUnit.Pixel)
    Private SRBrush As SolidBrush = New SolidBrush(Color.Red)


    'camera frames
#Disable Warning BC40000
    Private Declare Function BitBlt Lib "GDI32.DLL" (ByVal hdcDest As IntPtr, ByVal nXDest As Int32, _
    ByVal nYDest As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hdcSrc As IntPtr, _
    ByVal nXSrc As Int32, ByVal nYSrc As Int32, ByVal dwRop As Int32) As Boolean
#Enable Warning BC40000

    Private Sub Webcam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo FailedInit

        Dim i As Integer = 0

        Initialized = False
        ' The designer leaves the timer enabled and RecStatus visible. Keeping the timer off until
        ' RecStatus is hidden below stops a tick from showing a bogus recording time.
        tmrUpdate.Enabled = False ' Désactiver temporairement le timer

        ' Create DirectX Filters collection  
        filtersX = New Filters()

        ' DirectX: Check that a camera (video input device) is detected on the computer
        If IsNothing(filtersX) = False Then

            ' Load Cameras:Load all possible cameras and put in CameraList 
            If filtersX.VideoInputDevices.Count > 0 Then
                For i = 0 To filtersX.VideoInputDevices.Count - 1
                    CameraList.Items.Add(filtersX.VideoInputDevices(i).Name)
                Next i
                ' This raises SelectedIndexChanged, which returns early because Initialized is
                ' still False, so the first preview is started explicitly on the next line.
                CameraList.SelectedIndex = 0 'select first camera
                Call PreviewX(0)
                HalfSize.Checked = True : HalfSpeed.Checked = False 'check half size and normal speed default options
            Else 'no camera detected, so quit
                ' 65536 is MsgBoxSetForeground, which brings the box to the foreground.
                MsgBox("No Camera Detected", 0 + 65536, "No Camera")
                ' Close does not leave this Sub, so the remaining setup still runs before Exit
                ' Sub.
                Me.Close() 'app has not finished loading, so this closing operation should happen fine
            End If

            ' Create pic box and initialize camera variables
            picOutput.SizeMode = PictureBoxSizeMode.StretchImage ' Keep size same as PictureBox

            RecStatus.Visible = False ' Do NOT show recording (R) status yet
            StartRec.Enabled = True : StopRec.Enabled = False ' Can only start recording, not stop 
            RecStartTime = Date.FromOADate(0) ' Set a non-zero value for recording start time

            'Load movie compressors
            i = 0 'default value for default compressor
            If filtersX.VideoCompressors.Count > 0 Then
                For k As Integer = 0 To filtersX.VideoCompressors.Count - 1
                    CompressorList.Items.Add(filtersX.VideoCompressors(k).Name)
                    ' The DV encoder is the preferred default. If it is absent, the first
                    ' compressor (index 0) is selected, and if it is listed twice the last one
                    ' wins.
                    If filtersX.VideoCompressors(k).Name = "DV Video Encoder" Then
                        i = k
                    End If
                Next k
                CompressorList.SelectedIndex = i
            End If

            tmrUpdate.Interval = 500 ' Basic circuit switching operations
            tmrUpdate.Enabled = True ' Réactiver le timer 
            Initialized = True

            Exit Sub
        End If

FailedInit:
        MsgBox("Camera Initialization Error: Are you sure you have a webcam?", 0 + 65536, "Camera Error")
        Me.Close()

    End Sub

    ''' <summary>
    ''' The capture pairs the chosen camera with the first audio input device, or with none when
    ''' the computer has no audio input.
    ''' </summary>
    Private Sub PreviewX(ByVal d As Integer)

        ' Start capture
        captureX = New Capture(filtersX.VideoInputDevices(d), If(filtersX.AudioInputDevices.Count > 0, filtersX.AudioInputDevices(0), Nothing))
        captureX.PreviewWindow = picOutput
        DataMngmnt.WebCamOn = True
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not IsNothing(captureX) Then
            captureX.Stop()
            captureX.Dispose()
            captureX.PreviewWindow = Nothing
        End If
        Application.DoEvents()
        DataMngmnt.WebCamOn = False

    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ' Update status bar time every second and manage other recording operations
    Private Sub tmrUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        Dim s As String, TS As String, RecTime As Double

        If RecStatus.Visible Then 'code for recording status updates
            ' Both values are time-of-day only, so their OADate forms are fractions of a day and
            ' the difference is elapsed days. For example, a start of 10:15:00 and a now of
            ' 10:16:30 give about 0.00104, shown as 0:1:30 because the parts are not zero-padded.
            s = "" : RecTime = TimeOfDay.ToOADate - RecStartTime.ToOADate
            If RecTime < 0 Then RecTime += 1 ' the recording went past midnight
            TS = Hour(Date.FromOADate(RecTime)) & ":" & Minute(Date.FromOADate(RecTime)) & ":" & Second(Date.FromOADate(RecTime)) 'only time
            s = s & "RecordingTime: " & TS
            sBar.Text = s
        End If

        Dim CurrentTimeStamp As String
        CurrentTimeStamp = RecordingSession.GetTime(False)
        TstampLabel.Text = CurrentTimeStamp
    End Sub

    ' Save frame as separate Windows bitmap file called Movie-Still.ME
    Public Sub cmdViewStill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewStill.Click
        Call TakePic()
    End Sub

    Public Function TakePic() As SingleFrameWebCam
        Dim webcam As New SingleFrameWebCam
        ' InStr returns 0 when ".txt" is absent, so any notebook path containing it allows a
        ' still.
        If InStr(DataMngmnt.NoteBook_FileName, ".txt") > 0 Then 'Notebook should have been opened before allowing pic to be taken
            webcam.picImage.Image = copyFrame(Me.picOutput, New RectangleF(0, 0, Me.picOutput.Width, Me.picOutput.Height))
            webcam.Show()
        Else
            MsgBox("You have to first open or create a LabBook")
        End If
        ' The form is returned even when it was not shown and holds no picture.
        Return webcam
    End Function

    ''' <summary>
    ''' The capture draws the preview into picOutput's window, not into its Image property, so the
    ''' frame has to be read back from the window's device context.
    ''' </summary>
    Public Function copyFrame(ByVal src As PictureBox, ByVal rect As RectangleF) As Bitmap
        Dim grfx As Graphics = src.CreateGraphics()
        Dim bmp1 As New Bitmap(src.Width, src.Height, grfx)
        Dim garbageGrfx As Graphics = Graphics.FromImage(bmp1)

        Dim hWinDC As IntPtr = grfx.GetHdc()
        Dim bmDC As IntPtr = garbageGrfx.GetHdc()

        ' &HCC0020 is the GDI SRCCOPY raster operation, a straight pixel copy. The rect is
        ' measured in picOutput's client coordinates.
        BitBlt(bmDC, 0, 0, rect.Width, rect.Height, hWinDC, rect.X, rect.Y, &HCC0020I)
        Dim bm As Bitmap = bmp1.Clone()
        grfx.ReleaseHdc(hWinDC)
        garbageGrfx.ReleaseHdc(bmDC)
        grfx.Dispose()
        garbageGrfx.Dispose()
        bmp1.Dispose()
        Return bm
    End Function

    Private Sub StartRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartRec.Click

        ' RecStatus.Visible is the only recording-in-progress flag. StopRec, the timer and camera
        ' switching all test it.
        If RecStatus.Visible Then Exit Sub 'do nothing
        SaveMovieDialog.Title = "Choose folder and Movie file name"
        SaveMovieDialog.Filter = "Movie Files (*.wmv)|*.wmv|All Files (*.*)|*.*"
        SaveMovieDialog.FileName = ""
        Dim dia As DialogResult = SaveMovieDialog.ShowDialog()
        Dim MovieFileName As String = SaveMovieDialog.FileName
        If dia = DialogResult.Cancel Then
            Exit Sub 'dialog cancelled
        ElseIf InStr(MovieFileName, ".wmv") <= 0 Then
            MovieFileName = MovieFileName & ".wmv"
        End If

        'Start recording
        Try
            captureX.VideoCompressor = filtersX.VideoCompressors(Me.CompressorList.SelectedIndex) 'set compressor
            captureX.Filename = MovieFileName
            ' Frame rate and size must be set before Cue and Start. Half speed is 15 fps against
            ' 30, and 320x240 is half of the 640x480 preview box.
            If Me.HalfSpeed.Checked Then
                captureX.FrameRate = 15
            Else
                captureX.FrameRate = 30
            End If

            If Me.HalfSize.Checked Then
                captureX.FrameSize = New Size(320, 240)
            Else
                captureX.FrameSize = New Size(640, 480)
            End If

            captureX.Cue()
            captureX.Start()

            Me.StartRec.Enabled = False
            Me.StopRec.Enabled = True
            Me.RecStatus.Visible = True
            ' This is set only after Start succeeds, together with RecStatus, so the timer never
            ' reads a start time from a failed attempt.
            RecStartTime = TimeOfDay

        Catch
            MsgBox("An error occured during movie initialization. Try changing compressor or camera.", 0 + 65536, "Movie Start Error")
            ' The failed capture is discarded and a fresh preview is built for the selected
            ' camera.
            captureX.Stop()
            captureX.Dispose()
            captureX.PreviewWindow = Nothing
            Me.PreviewX(Me.CameraList.SelectedIndex)
        End Try
    End Sub

    Private Sub StopRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopRec.Click
        If Not Me.RecStatus.Visible Then Exit Sub 'do nothing

        'Stop recording
        Me.StartRec.Enabled = True
        Me.StopRec.Enabled = False
        Me.RecStatus.Visible = False

        captureX.Stop()
        RecStartTime = Date.FromOADate(0) ' Set a non-zero value for recording start time

    End Sub

    Private Sub CameraList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CameraList.SelectedIndexChanged

        ' This guards against the event raised during Load, before captureX exists.
        If Not Initialized Then Exit Sub

        If Not Me.RecStatus.Visible Then 'make sure recording is not in progress
            captureX.Stop()
            captureX.Dispose()
            captureX.PreviewWindow = Nothing

            ' PreviewX sets the flag back to True once the new capture exists.
            DataMngmnt.WebCamOn = False

            Me.PreviewX(Me.CameraList.SelectedIndex)
        Else
            MsgBox("Recording is ON. Please stop recording before changing camera", 0 + 65536, "Recording is ON")
        End If

    End Sub

End Class
