' Plain stand-in for the LabVIEW-built instruments (Tracker, LickAndRun, TrackerSound, TSP,
' ImageServer2, EmpathyBox, VideoRecord, DualVideoRecord, TripleVideoRecord, SoundPlayer, BBox):
' host programs with ActiveX servers that can't be had here. Each X.Application serves a front
' panel of control values for a VI path: what the code sets it keeps and returns, the clock
' controls count from when the panel was opened, and the starting values come from a plain
' "name,value" text file at the VI path where one exists ("a|b|c" for a list of strings).
' ApplicationDirectory is the setting LabVIEWApplicationDirectory (LabBook.exe.config), else the
' LabBook profile folder.
Imports System.IO

Namespace Global.LabVIEW

    Public Class Application
        Public Overridable Function ApplicationDirectory() As String
            Dim dir As String = System.Configuration.ConfigurationManager.AppSettings("LabVIEWApplicationDirectory")
            If String.IsNullOrEmpty(dir) Then dir = LabBook.DataMngmnt.UserPath
            Return dir
        End Function

        Public Function GetVIReference(ByVal viPath As String) As Object
            ' Any path gives an instrument here, even with no file behind it, and the same object
            ' comes back each time for that path; LabVIEW's GetVIReference fails on a VI it cannot
            ' find.
            Return Instrument.Open(viPath)
        End Function
    End Class

    ''' <summary>The front panel members that every instrument's VirtualInstrument shares.</summary>
    Public Interface FrontPanel
        Function GetControlValue(ByVal controlName As String) As Object
        Sub SetControlValue(ByVal controlName As String, ByVal value As Object)
        Sub CenterFrontPanel()
    End Interface

    Public Class Instrument
        Implements FrontPanel, Tracker.VirtualInstrument, LickAndRun.VirtualInstrument, TrackerSound.VirtualInstrument,
            ImageServer2.VirtualInstrument, EmpathyBox.VirtualInstrument, VideoRecord.VirtualInstrument,
            DualVideoRecord.VirtualInstrument, TripleVideoRecord.VirtualInstrument, SoundPlayer.VirtualInstrument,
            BBox.VirtualInstrument

        Private Shared ReadOnly Opened As New Dictionary(Of String, Instrument)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly Panel As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly Started As Date = Now

        ' One panel per VI path, as a running VI has one front panel.
        Public Shared Function Open(ByVal viPath As String) As Instrument
            SyncLock Opened
                If Not Opened.ContainsKey(viPath) Then Opened(viPath) = New Instrument(viPath)
                Return Opened(viPath)
            End SyncLock
        End Function

        Private Sub New(ByVal viPath As String)
            Panel("Connected?") = 0
            Panel("ExecState") = 3
            Dim file As String = viPath.Replace("\", Path.DirectorySeparatorChar)
            If System.IO.File.Exists(file) Then
                For Each line As String In System.IO.File.ReadAllLines(file)
                    Dim comma As Integer = line.IndexOf(","c)
                    If comma < 1 Then Continue For
                    Dim value As String = line.Substring(comma + 1).Trim()
                    ' A list control (an array of strings) is written with "|" between its items.
                    Panel(line.Substring(0, comma).Trim()) = If(value.Contains("|"), CObj(value.Split("|"c)), value)
                Next
            End If
        End Sub

        ' The panel's ExecState control (0 bad, 1 idle, 2 run top level, 3 running) says whether the
        ' VI runs; a tester stops it by setting 0.
        Public ReadOnly Property ExecState As Integer
            Get
                Return CInt(GetControlValue("ExecState"))
            End Get
        End Property

        Public Function GetControlValue(ByVal controlName As String) As Object Implements FrontPanel.GetControlValue,
            VideoRecord.VirtualInstrument.GetControlValue, TripleVideoRecord.VirtualInstrument.GetControlValue
            Select Case controlName
                Case "Time Stamp", "Tstamp"
                    Return CLng((Now - Started).TotalMilliseconds * 1000)
                Case "LocalTime"
                    Return Now.ToString("HH:mm:ss.fff")
                Case "Frame number"
                    Return CLng((Now - Started).TotalSeconds * 30)
            End Select
            SyncLock Panel
                If Panel.ContainsKey(controlName) Then Return Panel(controlName)
            End SyncLock
            ' A control that is not on the panel reads as an empty string here, and
            ' SetControlValue adds any name it is given; LabVIEW raises an error for a control
            ' name that is not on the front panel.
            Return ""
        End Function

        Public Sub SetControlValue(ByVal controlName As String, ByVal value As Object) Implements FrontPanel.SetControlValue,
            VideoRecord.VirtualInstrument.SetControlValue, TripleVideoRecord.VirtualInstrument.SetControlValue
            SyncLock Panel
                Panel(controlName) = value
            End SyncLock
        End Sub

        ''' <summary>
        ''' The body is empty because no window exists here; LabVIEW moves the VI's front panel
        ''' window to the center of the screen.
        ''' </summary>
        Public Sub CenterFrontPanel() Implements FrontPanel.CenterFrontPanel
        End Sub

        Private ReadOnly Property StateTracker As Tracker.ExecStateEnum Implements Tracker.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, Tracker.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateLickAndRun As LickAndRun.ExecStateEnum Implements LickAndRun.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, LickAndRun.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateTrackerSound As TrackerSound.ExecStateEnum Implements TrackerSound.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, TrackerSound.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateImageServer As ImageServer2.ExecStateEnum Implements ImageServer2.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, ImageServer2.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateEmpathyBox As EmpathyBox.ExecStateEnum Implements EmpathyBox.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, EmpathyBox.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateVideoRecord As VideoRecord.ExecStateEnum Implements VideoRecord.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, VideoRecord.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateDualVideoRecord As DualVideoRecord.ExecStateEnum Implements DualVideoRecord.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, DualVideoRecord.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateTripleVideoRecord As TripleVideoRecord.ExecStateEnum Implements TripleVideoRecord.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, TripleVideoRecord.ExecStateEnum)
            End Get
        End Property
        Private ReadOnly Property StateSoundPlayer As Integer Implements SoundPlayer.VirtualInstrument.ExecState
            Get
                Return ExecState
            End Get
        End Property
        Private ReadOnly Property StateBBox As BBox.ExecStateEnum Implements BBox.VirtualInstrument.ExecState
            Get
                Return CType(ExecState, BBox.ExecStateEnum)
            End Get
        End Property
    End Class

End Namespace

Namespace Global.Tracker
    <System.Runtime.InteropServices.ProgId("Tracker.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

Namespace Global.LickAndRun
    <System.Runtime.InteropServices.ProgId("LickAndRun.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Enum ExecStateEnum
        eBad = 0
        eIdle = 1
        eRunTopLevel = 2
        eRunning = 3
    End Enum
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

Namespace Global.TrackerSound
    <System.Runtime.InteropServices.ProgId("TrackerSound.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

Namespace Global.TSP
    <System.Runtime.InteropServices.ProgId("TSP.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
End Namespace

Namespace Global.ImageServer2
    <System.Runtime.InteropServices.ProgId("ImageServer2.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Enum ExecStateEnum
        eBad = 0
        eIdle = 1
        eRunTopLevel = 2
        eRunning = 3
    End Enum
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

Namespace Global.EmpathyBox
    <System.Runtime.InteropServices.ProgId("EmpathyBox.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Enum ExecStateEnum
        eBad = 0
        eIdle = 1
        eRunTopLevel = 2
        eRunning = 3
    End Enum
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

Namespace Global.VideoRecord
    <System.Runtime.InteropServices.ProgId("VideoRecord.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
End Namespace

Namespace Global.DualVideoRecord
    <System.Runtime.InteropServices.ProgId("DualVideoRecord.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Enum ExecStateEnum
        eBad = 0
        eIdle = 1
        eRunTopLevel = 2
        eRunning = 3
    End Enum
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

Namespace Global.TripleVideoRecord
    <System.Runtime.InteropServices.ProgId("TripleVideoRecord.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
End Namespace

Namespace Global.SoundPlayer
    <System.Runtime.InteropServices.ProgId("SoundPlayer.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As Integer
    End Interface
End Namespace

Namespace Global.BBox
    <System.Runtime.InteropServices.ProgId("BBox.Application")>
    Public Class Application
        Inherits Global.LabVIEW.Application
    End Class
    Public Enum ExecStateEnum
        eBad = 0
        eIdle = 1
        eRunTopLevel = 2
        eRunning = 3
    End Enum
    Public Interface VirtualInstrument
        Inherits Global.LabVIEW.FrontPanel
        ReadOnly Property ExecState As ExecStateEnum
    End Interface
End Namespace

