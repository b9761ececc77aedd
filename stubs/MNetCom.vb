' Plain stand-in for the NetCom client of the acquisition server (MNetCom), a host program that
' can't be had here. The "server" lives in this process: it accepts only this machine, keeps its
' state (acquisition/recording, clock from connect, posted events, input ranges and thresholds as
' last set), answers each command from that state with "<status> <value...>" (0 ok, -1 error),
' and while a stream is open delivers generated records to the registered callbacks.
Imports System.Text.RegularExpressions

Namespace Global.MNetCom

    Public Structure MTTRec
        Public qwTimeStamp As ULong
        Public dnParams As Integer()
        Public snData As Short(,)
    End Structure

    Public Structure MCRRec
        Public qwTimeStamp As ULong
        Public dwChannelNum As UInteger
        Public dwSampleFreq As UInteger
        Public dwNumValidSamples As UInteger
        Public snSamples As Short()
    End Structure

    Public Delegate Sub MNC_TTCallback(ByVal sender As Object, ByVal records As MTTRec, ByVal numRecords As Integer, ByVal objectName As String)
    Public Delegate Sub MNC_CSCCallback(ByVal sender As Object, ByVal records As MCRRec, ByVal numRecords As Integer, ByVal objectName As String)

    Public Class MNetComClient
        Private Shared ReadOnly LocalNames As String() = {"localhost", "127.0.0.1", "::1", "."}
        Private Const SampleFrequency As Integer = 32000

        Private connected As Boolean
        Private serverName As String = ""
        Private connectTime As Date
        Private dasState As String = "Idle"
        Private ReadOnly objects As New List(Of String) From {"TT1", "TT2", "CSC1", "CSC2"}
        Private ReadOnly types As New List(Of String) From {"TTScAcqEnt", "TTScAcqEnt", "CscAcqEnt", "CscAcqEnt"}
        Private ReadOnly ranges As New Dictionary(Of String, String())
        Private ReadOnly thresholds As New Dictionary(Of String, String())
        Private ReadOnly streams As New List(Of String)
        Private ttCallback As MNC_TTCallback, ttSender As Object
        Private cscCallback As MNC_CSCCallback, cscSender As Object
        Private streamTimer As System.Threading.Timer
        Private ReadOnly random As New Random()

        ''' <summary>Events posted with -PostEvent, as the server's event log.</summary>
        Public ReadOnly PostedEvents As New List(Of String)
        Public ApplicationName As String = ""
        Public LogFileName As String = ""

        Public Function ConnectToServer(ByVal server As String) As Boolean
            ' Only this machine is accepted, either by one of the local names or by its own
            ' machine name (case ignored); the real client connects to a server on any host it can
            ' reach.
            If Array.IndexOf(LocalNames, server.ToLowerInvariant()) < 0 AndAlso
                String.Compare(server, Environment.MachineName, True) <> 0 Then Return False
            serverName = server
            connected = True
            connectTime = Now
            Return True
        End Function

        Public Function DisconnectFromServer() As Boolean
            If Not connected Then Return False
            SyncLock streams
                streams.Clear()
            End SyncLock
            connected = False
            Return True
        End Function

        Public Function AreWeConnected() As Boolean
            Return connected
        End Function

        Public Sub SetApplicationName(ByVal name As String)
            ApplicationName = name
        End Sub

        Public Function GetServerPCName() As String
            Return If(connected, Environment.MachineName, "")
        End Function

        Public Function GetServerIPAddress() As String
            ' This is a fixed loopback address, where the real client reports the actual address
            ' of the server it is connected to.
            Return If(connected, "127.0.0.1", "")
        End Function

        Public Function SetLogFileName(ByVal fileName As String) As Boolean
            LogFileName = fileName
            Return True
        End Function

        Public Function GetDASObjectsAndTypes(ByRef objectList As List(Of String), ByRef typeList As List(Of String)) As Boolean
            If Not connected Then Return False
            objectList.AddRange(objects)
            typeList.AddRange(types)
            Return True
        End Function

        Private ReadOnly Property TimeStamp As ULong
            Get
                Return CULng((Now - connectTime).Ticks \ 10)
            End Get
        End Property

        Public Function SendCommand(ByVal command As String, ByRef reply As String) As Boolean
            If Not connected Then
                reply = "-1"
                Return False
            End If
            Dim args As List(Of String) = SplitArgs(command)
            Dim result As String = Answer(args)
            reply = If(result Is Nothing, "-1 Unknown command: " & command, "0" & If(result = "", "", " " & result))
            Return result IsNot Nothing
        End Function

        ' Returns the reply's value part, or Nothing for a command it does not know or can't do.
        Private Function Answer(ByVal args As List(Of String)) As String
            If args.Count = 0 Then Return Nothing
            Dim obj As String = If(args.Count > 1, args(1), "")
            ' Only the commands below are known here; any other command that the real server
            ' accepts gets the -1 error reply.
            Select Case args(0).ToLowerInvariant()
                Case "-gettimestamp"
                    Return TimeStamp.ToString()
                Case "-getdasstate"
                    Return dasState
                Case "-startacquisition"
                    If dasState = "Idle" Then dasState = "Acquiring"
                    Return ""
                Case "-stopacquisition"
                    dasState = "Idle"
                    Return ""
                Case "-startrecording"
                    dasState = "Recording"
                    Return ""
                Case "-stoprecording"
                    If dasState = "Recording" Then dasState = "Acquiring"
                    Return ""
                Case "-postevent"
                    If args.Count < 2 Then Return Nothing
                    PostedEvents.Add(obj)
                    Return ""
                Case "-getdatadirectory"
                    ' The server's data folder exists while it runs.
                    Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "AcquisitionData", connectTime.ToString("yyyy-MM-dd_HH-mm-ss"))).FullName
                Case "-getadrange"
                    If Not objects.Contains(obj) Then Return Nothing
                    Return "32767 -32768"
                Case "-getinputrange"
                    If Not objects.Contains(obj) Then Return Nothing
                    Return String.Join(" ", Values(ranges, obj, "500"))
                Case "-setinputrange"
                    Return SetValues(ranges, args)
                Case "-getspikethreshold"
                    If Not objects.Contains(obj) Then Return Nothing
                    Return String.Join(" ", Values(thresholds, obj, "100"))
                Case "-setspikethreshold"
                    Return SetValues(thresholds, args)
                Case "-getsamplefrequency"
                    If Not objects.Contains(obj) Then Return Nothing
                    Return SampleFrequency.ToString()
                Case "-setaudiosource", "-setaudiostreamenabled", "-setaudiomute", "-setaudiovolume", "-setplotwindowoverlay"
                    If args.Count < 3 Then Return Nothing
                    Return ""
            End Select
            Return Nothing
        End Function

        Private Function Values(ByVal table As Dictionary(Of String, String()), ByVal obj As String, ByVal initial As String) As String()
            If Not table.ContainsKey(obj) Then
                Dim n As Integer = If(obj.StartsWith("TT"), 4, 1)
                Dim v(n - 1) As String
                For i As Integer = 0 To n - 1
                    v(i) = initial
                Next
                table(obj) = v
            End If
            Return table(obj)
        End Function

        Private Function SetValues(ByVal table As Dictionary(Of String, String()), ByVal args As List(Of String)) As String
            If args.Count < 3 OrElse Not objects.Contains(args(1)) Then Return Nothing
            Dim current As String() = Values(table, args(1), "0")
            For i As Integer = 2 To Math.Min(args.Count - 1, current.Length + 1)
                Dim d As Double
                If Not Double.TryParse(args(i), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then Return Nothing
                current(i - 2) = args(i)
            Next
            Return ""
        End Function

        Private Shared Function SplitArgs(ByVal command As String) As List(Of String)
            Dim list As New List(Of String)
            For Each m As Match In Regex.Matches(command, """([^""]*)""|(\S+)")
                list.Add(If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value))
            Next
            Return list
        End Function

        Public Function OpenStream(ByVal objectName As String) As Boolean
            If Not connected OrElse Not objects.Contains(objectName) Then Return False
            SyncLock streams
                If Not streams.Contains(objectName) Then streams.Add(objectName)
            End SyncLock
            ' Records come from a timer every 100 ms on a thread-pool thread and are made up in
            ' Deliver, not acquired from hardware as the real server's are.
            If streamTimer Is Nothing Then streamTimer = New System.Threading.Timer(AddressOf Deliver, Nothing, 100, 100)
            Return True
        End Function

        Public Function CloseStream(ByVal objectName As String) As Boolean
            SyncLock streams
                Return streams.Remove(objectName)
            End SyncLock
        End Function

        Public Function SetCallbackFunctionTT(ByVal callback As MNC_TTCallback, ByVal sender As Object) As Boolean
            ttCallback = callback : ttSender = sender
            Return True
        End Function

        Public Function SetCallbackFunctionCSC(ByVal callback As MNC_CSCCallback, ByVal sender As Object) As Boolean
            cscCallback = callback : cscSender = sender
            Return True
        End Function

        ' One generated spike (TT) or block of 512 samples (CSC) per open stream and tick.
        Private Sub Deliver(ByVal state As Object)
            Dim open As String()
            SyncLock streams
                open = streams.ToArray()
            End SyncLock
            For Each name As String In open
                Try
                    If name.StartsWith("TT") AndAlso ttCallback IsNot Nothing Then
                        Dim rec As New MTTRec With {.qwTimeStamp = TimeStamp, .dnParams = New Integer(8) {}, .snData = New Short(31, 3) {}}
                        For s As Integer = 0 To 31
                            For c As Integer = 0 To 3
                                rec.snData(s, c) = CShort(Math.Round(3000 * (c + 1) * Math.Exp(-((s - 8) ^ 2) / 8.0) * Math.Sin(s / 3.0 + 1)))
                            Next
                        Next
                        ttCallback(ttSender, rec, 1, name)
                    ElseIf name.StartsWith("CSC") AndAlso cscCallback IsNot Nothing Then
                        Dim rec As New MCRRec With {.qwTimeStamp = TimeStamp, .dwChannelNum = 0, .dwSampleFreq = SampleFrequency,
                            .dwNumValidSamples = 512, .snSamples = New Short(511) {}}
                        For s As Integer = 0 To 511
                            rec.snSamples(s) = CShort(Math.Round(2000 * Math.Sin(2 * Math.PI * s / 64) + random.Next(-200, 200)))
                        Next
                        cscCallback(cscSender, rec, 1, name)
                    End If
                Catch
                    ' A window closed while its record was on the way.
                End Try
            Next
        End Sub
    End Class

End Namespace
