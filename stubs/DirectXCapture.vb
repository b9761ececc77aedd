' Plain stand-in for the DirectX.Capture webcam library and its camera (a device that can't be
' had here). One camera paints a generated frame into the preview control, and between Start and
' Stop writes its frames to Filename (a plain sequence of BMP frames, preceded by the frame size
' and rate).
Imports System.IO

Namespace Global.DirectX.Capture

    Public Class Filter
        Public ReadOnly Property Name As String

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class FilterCollection
        Inherits System.Collections.ObjectModel.Collection(Of Filter)

        Friend Sub New(ByVal ParamArray names As String())
            For Each n As String In names
                Add(New Filter(n))
            Next
        End Sub
    End Class

    Public Class Filters
        Public ReadOnly VideoInputDevices As New FilterCollection("Stand-in Camera")
        Public ReadOnly AudioInputDevices As New FilterCollection("Stand-in Microphone")
        Public ReadOnly VideoCompressors As New FilterCollection("DV Video Encoder", "Uncompressed")
    End Class

    Public Class Capture
        Implements IDisposable

        Private WithEvents frameTimer As New Timer With {.Interval = 100}
        Private preview As Control
        Private output As BinaryWriter
        Private frameNumber As Integer

        Public Property VideoCompressor As Filter
        Public Property Filename As String
        Public Property FrameRate As Double = 30
        Public Property FrameSize As Size = New Size(640, 480)

        ''' <summary>
        ''' Both devices are ignored in this stub, which always paints its own generated frames.
        ''' </summary>
        Public Sub New(ByVal videoDevice As Filter, ByVal audioDevice As Filter)
            frameTimer.Start()
        End Sub

        Public Property PreviewWindow As Control
            Get
                Return preview
            End Get
            Set(ByVal value As Control)
                preview = value
            End Set
        End Property

        ''' <summary>
        ''' Empty in this stub, whereas the library's Cue prepares the capture graph so that a
        ''' following Start begins quickly.
        ''' </summary>
        Public Sub Cue()
        End Sub

        Public Sub Start()
            output = New BinaryWriter(File.Create(Filename))
            output.Write(FrameSize.Width) : output.Write(FrameSize.Height) : output.Write(FrameRate)
            frameTimer.Interval = CInt(1000 / FrameRate)
        End Sub

        Public Sub [Stop]()
            If output IsNot Nothing Then output.Close()
            output = Nothing
        End Sub

        Private Function MakeFrame(ByVal size As Size) As Bitmap
            Dim bmp As New Bitmap(Math.Max(size.Width, 1), Math.Max(size.Height, 1))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.FromArgb(40, 60, 90))
                Dim x As Integer = (frameNumber * 5) Mod Math.Max(bmp.Width, 1)
                g.FillEllipse(Brushes.Orange, x - 20, bmp.Height \ 2 - 20, 40, 40)
                g.DrawString(Now.ToString("HH:mm:ss.f"), SystemFonts.DefaultFont, Brushes.White, 4, 4)
            End Using
            Return bmp
        End Function

        Private Sub frameTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles frameTimer.Tick
            frameNumber += 1
            If preview IsNot Nothing AndAlso Not preview.IsDisposed Then
                Using frame As Bitmap = MakeFrame(preview.ClientSize), g As Graphics = preview.CreateGraphics()
                    g.DrawImageUnscaled(frame, 0, 0)
                End Using
            End If
            If output IsNot Nothing Then
                Using frame As Bitmap = MakeFrame(FrameSize), ms As New MemoryStream()
                    frame.Save(ms, Imaging.ImageFormat.Bmp)
                    output.Write(CInt(ms.Length))
                    output.Write(ms.ToArray())
                End Using
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
            frameTimer.Dispose()
        End Sub
    End Class

End Namespace
