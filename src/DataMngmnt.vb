Option Strict Off
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Threading
Imports System.Reflection
Imports System.Configuration

Module DataMngmnt

    Public Const APP_NAME As String = "LabBook"
    Public Const LAB_URL As String = "http://lab.example/lab.html"
    Public Const LABBOOK_URL As String =
    "http://lab.example/data/LabBook/labbook_webpage.html"
    Public Const MAXTOTTETRODES As Integer = 24
    Public Const DEFAULTNBTTrodes As Integer = 14
    Public Const DEFAULTDOWNDIR As Integer = 1
    Public Const DEFAULTDIST_PER_TURN As Integer = 317
    Public ProgPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Built under the user's local application data folder, so every Windows user has a separate
    ''' folder.
    ''' </summary>
    Public UserPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\" + APP_NAME

    ''' <summary>
    ''' Starts equal to UserPath, so until it is changed GetFileLocation checks the same folder
    ''' twice.
    ''' </summary>
    Public DefaultSearchPath As String = UserPath
    Public SaveLock As New Object
    Public OpenLock As New Object
    Public TotTetrodes As Short = DEFAULTNBTTrodes

    ''' <summary>
    ''' VB array declarations give the upper bound, so this holds MAXTOTTETRODES + 1 names, indices
    ''' 0 to 24.
    ''' </summary>
    Public TTNames(MAXTOTTETRODES) As String

    Public DPerTurn As Short = DEFAULTDIST_PER_TURN
    Public DownDir As Short = DEFAULTDOWNDIR
    Public TTBtn() As System.Windows.Forms.Button
    Public strFileName As String
    Public ElecTurningFileName As String
    Public TetTurnSessionActive As Boolean
    Public str4DBFileName As String

    Public SavedAll As Boolean
    Public PrintedTodays As Boolean
    Public AnyChanges As Boolean
    Public strTitles As String
    Public strTTHeader As String
    Public WarningMsgBoxStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.Question +
                                                     MsgBoxStyle.MsgBoxSetForeground
    Public ErrorMsgBoxStyle As MsgBoxStyle = MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxSetForeground
    Public InfoMsgBoxStyle As MsgBoxStyle = MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground
    'Cheetah Data Acquisition
    Public Structure TurningEventData
        Dim LastTurn As Single
        Dim TotDepth As Short
        Dim Direct As String
        Dim TheDate As Date
        Dim TurnedToday As Boolean
        Dim GuessNbCells As Single
        Dim Unused As Short
        Dim Notes As String
    End Structure
    Public Const MAX_NBEVENTS As Short = 500
    Public Structure Coordinates 'structure for each selected event to be displayed
        Dim x As Single
        Dim y As Single
        Dim diam As Single
        Dim EventIndex As Short
        Dim TetrodeIndex As Short
    End Structure
    ''' <summary>
    ''' Indexed as (tetrode, event), which gives 25 by 501 slots.
    ''' </summary>
    Public arrData(MAXTOTTETRODES, MAX_NBEVENTS) As TurningEventData 'array that contains data for each event windows
    Public NoteNodes(MAX_NBEVENTS) As Coordinates
    Public NbNoteNodes As Short
    Public Enum Tone
        REST = 0
        GbelowC = 196
        A = 220
        Asharp = 233
        B = 247
        C = 262
        Csharp = 277
        D = 294
        Dsharp = 311
        E = 330
        F = 349
        Fsharp = 370
        G = 392
        Gsharp = 415
    End Enum
    ''' <summary>
    ''' Each value is half the one before it, so WHOLE equals two HALF notes and four QUARTER notes.
    ''' </summary>
    Public Enum Duration
        WHOLE = 1600
        HALF = 800
        QUARTER = 400
        EIGHTH = 200
        SIXTEENTH = 100
    End Enum
    ''' <summary>
    ''' Tone and duration are set only by the constructor. A default Note has tone REST and duration
    ''' 0, which is not a Duration member.
    ''' </summary>
    Public Structure Note
        ' Constructor
        Public Sub New(frequency As Tone, time As Duration)
            toneVal = frequency
            durVal = time
        End Sub
        ' Read-only property.
        Public ReadOnly Property NoteTone As Tone
            Get
                Return toneVal
            End Get
        End Property
        ' Read-only property.
        Public ReadOnly Property NoteDuration As Duration
            Get
                Return durVal
            End Get
        End Property
        Private toneVal As Tone
        Private durVal As Duration
    End Structure
    Public Mary() As Note = {
        New Note(Tone.B, Duration.QUARTER), New Note(Tone.A, Duration.QUARTER), New Note(Tone.GbelowC, Duration.QUARTER),
        New Note(Tone.A, Duration.QUARTER), New Note(Tone.B, Duration.QUARTER), New Note(Tone.B, Duration.QUARTER),
        New Note(Tone.B, Duration.HALF), New Note(Tone.A, Duration.QUARTER), New Note(Tone.A, Duration.QUARTER),
        New Note(Tone.A, Duration.HALF), New Note(Tone.B, Duration.QUARTER), New Note(Tone.D, Duration.QUARTER),
      New Note(Tone.D, Duration.HALF)}

    'NoteBook properties
    Public NoteBook_FileName As String = ""
    Public LBConfig_FileName As String = ""

    'NoteBook properties
    Public Backup_Location As String = ""
    Public ButtonTextCol As Boolean = False 'If set to true, buttons have black text
    ''' <summary>
    ''' The bound is NBBOXBUTTONS, so these arrays hold five slots. A module-level constant can be
    ''' used here even though it is declared further down.
    ''' </summary>
    Public BBoxBtn(NBBOXBUTTONS) As Windows.Forms.Button
    Public BBoxBtnEvents(NBBOXBUTTONS) As TextBox
    Public BtnLabels(NBBOXBUTTONS) As Label
    ''' <summary>
    ''' BBoxColors and BBoxBtnIndx each hold four entries and are read as parallel lists.
    ''' </summary>
    Public BBoxColors() As Color = {Color.White, Color.Red, Color.Blue, Color.Green}
    Public BBoxBtnIndx() As Short = {1, 2, 4, 3}
    Public DefaultAnnounceFile As String = "Announce.txt"
    Public DoAnnouncements As Boolean = False
    Public Announce_FileName As String = ""
    Public ShowAnnounceOnExit As Boolean = False
    Public NHeaderFields As Short = -1
    Public EditConfig_FileName As String = ""
    Public ConfigFileType As Short = 0


    Public MELDALIXTrackerPath As String = "\Tracker.exe\Track9-standalone.vi"
    Public MELDALIXLickAndRunPath As String = "\lick-and-run-2021\TrackerV2\Track9.3-standalone.vi"
    Public MELDALIXImageServerPath As String = "\ImageServer2.exe\ImageServer.vi"
    Public CENLEPBoxPath As String = "\EmpathyBox.exe\EmpathyBox.vi"
    Public MELDALIXVideoRecordPath As String = "\VideoRecord.exe\cam-monitor.vi"
    Public MELDALIXDualVideoRecordPath As String = "DualVideoRecord.exe\DualVideoRecord.vi"
    Public MELDALIXTripleVideoRecordPath As String = "TripleVideoRecord.exe\TripleVideoRecord.vi"
    Public MELDALIXTandSPath As String = "TandS-TrackerPath"    'Stores the path to the T&S-standalone.vi
    Public MELDALIXSndPlayerPath As String = "SoundPlayer-Path" 'Stores the path to the SoundPlayer.vi
    Public MELDALIXSndPlayerTandSPath As String = "SoundPlayer-TandS-Path"
    Public MELDALIXSndPlayerEPBoxPath As String = "SoundPlayer-EmpathyBox-Path"
    Public CENLBBoxPath As String = "\BBox.exe\ButtonBox.vi"

    Public AutoTestCheetahConnectionTime As Integer = 5 'Time interval in seconds to check connection with Cheetah
    Public CheetahOn As Boolean
    Public DoCheetahWarning As Boolean
    Public RecSessionActive As Boolean
    Public ImageServerOn As Boolean = False
    Public lvapp As Object
    Public viPath As String
    Public AutoTestTrackConnectionTime As Integer = 5 'Time interval in ms to check connection with Tracker
    Public TrackerOn As Boolean
    Public DoTrackerWarning As Boolean
    Public TrackerExecState As Object
    Public TAvi As Tracker.VirtualInstrument
    Public LRvi As LickAndRun.VirtualInstrument
    Public TandSvi As TrackerSound.VirtualInstrument
    Public ImServvi As ImageServer2.VirtualInstrument
    Public TrackVi As Object
    Public EmpathyOn As Boolean
    Public EPvi As EmpathyBox.VirtualInstrument
    Public EPBoxExecState As Object

    Public VideoRecordOn As Boolean
    Public VRvi As VideoRecord.VirtualInstrument
    Public VRExecState As Object

    Public DualVideoRecordOn As Boolean
    Public DVRvi As DualVideoRecord.VirtualInstrument
    Public DVRExecState As Object


    Public TripleVideoRecordOn As Boolean
    Public TVRvi As TripleVideoRecord.VirtualInstrument
    Public TVRExecState As Object

    Public SoundPlayerOn As Boolean
    Public SndPExecState As Object
    Public SndPTandSvi As TrackerSound.VirtualInstrument
    Public SndPAlonevi As SoundPlayer.VirtualInstrument
    Public SndPEPBoxvi As EmpathyBox.VirtualInstrument
    Public SndPvi As Object

    Public BBoxOn As Boolean
    Public BBoxExecState As Object
    Public BBoxvi As BBox.VirtualInstrument
    Public WebCamOn As Boolean = False
    Public MicroOn As Boolean = False
    Public DeuteronOn As Boolean
    Public MatlabOn As Boolean
    Public Matlab As Object
    Public ExcelOn As Boolean = False
    ''' <summary>
    ''' With 16-bit stereo, uncompressed audio at this rate is 44100 × 2 channels × 2 bytes = 176400
    ''' bytes per second.
    ''' </summary>
    Public Const Audio_SAMPLERATE As Integer = 44100
    Public Const Audio_CHANNELS As Integer = 2
    Public Const Audio_BITS As Integer = 16
    Public oExcel As Excel.Application
    Public oBook As Excel.Workbook
    Public oSheet As Excel.Worksheet
    ' For ini file
    'Temporary file to which the new form is copied before being saved after editing
    Public Form_FileName As String
    Public Quality As Integer = -1

    Public out_labbook As Boolean
    Public out_datafile As Boolean
    Public out_excel As Boolean
    ' ini file information
    Public NbRows As Short = 2
    Public NbCols As Short = 2
    Public NBFields As Short = 2
    ' Transient variables when using a dialog to read
    'variables from ini files
    Public TextArea(NBFields) As Windows.Forms.TextBox
    Public Labels(NBFields) As Windows.Forms.Label
    Public CurrentPageTemplateFile As String = ""
    ' Experiment counters
    Public Const NBCOUNTERS As Short = 5
    Public CounterString(NBCOUNTERS) As String
    Public CounterVal(NBCOUNTERS) As Integer

    Public PageTemplate As String
    ''' <summary>
    ''' fso is late-bound through COM, so calls like fso.FileExists are resolved only at run time;
    ''' this is why the file needs Option Strict Off.
    ''' </summary>
    Public fso = CreateObject("Scripting.FileSystemObject")

    Public Structure RecordInfo           ' A Record
        Dim tstamp As Double              ' When saved
        Dim Notes As String
        Dim Title As String
        Dim CreatedDate As Date
        Dim ModifiedDate As Date
        Dim NLINKS As Short
        Dim Links() As String
        Dim LinksCaptions() As String
        ''' <summary>
        ''' Links and LinksCaptions stay Nothing until this runs. ReDim gives each one MAXNBLINKS +
        ''' 1 slots and throws away earlier contents. Because RecordInfo is a structure, call this
        ''' on the array element itself (SessionRecords(i)); calling it on a copy leaves the element
        ''' unchanged.
        ''' </summary>
        Public Sub InitializeLinks()
            ReDim Links(MAXNBLINKS)
            ReDim LinksCaptions(MAXNBLINKS)
        End Sub
    End Structure
    Public Const MAXNBMOVESPERDAY As Single = 40.0F
    Public Const MAXNBRECORDS As Short = 301
    ''' <summary>
    ''' Holds MAXNBRECORDS + 1 entries, and PageEdited uses the same bound so it runs parallel to
    ''' it, index for index.
    ''' </summary>
    Public SessionRecords(MAXNBRECORDS) As RecordInfo
    Public NBRecords As Short
    Public CurrRecordDisplayed As Short
    Public PageEdited(MAXNBRECORDS) As Boolean
    Public LBCleanExitDone As Boolean
    Public DefaultDir As String
    Public AutoSaving As Boolean = False 'Set to True when saving while entering data.
    Public PicViewTime As String

	'LabBook (main page) variables
    Public Const MAXNBLINKS As Short = 151
	Public AnyLBChanges As Boolean
	Public CleanExitDone As Boolean

    Public CopyLinkImageFile As Boolean = False ' Setting to copy image files being pasted
    Public IncludeLinkedImagesInRTF As Boolean = False ' Setting is read from HKLM registry and gives deafult setting for saving RTF
    Public RemindToDoBackups As Boolean = False ' Setting is read from registry. Since user needs it more frequently, set by user is kept in home dir user.config
    Public DefaultFontName As String = "Arial"
    Public DefaultFontSize As Integer = 12

    'User buttons are up to 12 definable buttons that can be used to "log events" and 
    'put a record of time in LabBook session notes or datasheet
    Public Const NUSERBUTTONS As Short = 12 'max nb buttons allowed
    Public ButtonConfig_FileName As String 'File that defines the button configurations
    ''' <summary>
    ''' The bound is inclusive, so there are NUSERBUTTONS + 1 slots; Timer and Sounds follow the
    ''' same rule.
    ''' </summary>
    Public UserBtn(NUSERBUTTONS) As BtnInfo 'Array that holds data describing user button attributes and actions

    'Timers are up to three Stop Watches that can be started/stopped DUring an experiment
    Public Const NTIMERS As Short = 3
    Public Timer(NTIMERS) As TimerInfo 'data defining each of the timers.


    Public Structure BtnInfo
        Dim EventString As String
        Dim Key As String
        Dim Sound As Integer
        Dim Color As String
        Dim Timer As Integer
        Dim TimerCntDwnValue As TimeSpan
        Dim Action As String
    End Structure
    Public Structure TimerInfo
        Dim Start As Date
        Dim Total As Date
        Dim CountDown As Boolean
        Dim RepeatVal As TimeSpan
        Dim BeepAlarm As Boolean
        Dim PopUpAlarm As Boolean
        Dim PlaySound As Integer
        Dim Repeat As Boolean
        Dim RepeatNb As Integer
        Dim Actions As ListBox.SelectedObjectCollection
        Dim InProgress As Boolean
        Dim BtnTrigger As Integer
    End Structure
    Public Const NUSERSOUNDS As Short = 20 'max nb sounds allowed is 255
    Public SoundConfig_FileName As String 'File that defines the sounds configurations for Macros
    Public Sounds(NUSERSOUNDS) As SoundInfo   'Array that hold numbers describing data sounds

    Public Structure SoundInfo
        Dim Type As Integer
        Dim Duration As Integer
        Dim Frequency As Integer
        Dim FileName As String
        Dim Name As String
    End Structure
    Public DefaultAnnouncePath As String
    ' This variables are set from HKLM in registry on startup
    'AutoTempFile: True if edits could be cancelled with option to restore
    'AutoSaveTime: time in sec between auto saves

    Public AutoTempFile As Boolean = False
    Public AutoSaveTime As Integer = 120

    Public ShowMilliSecTimeFromMidnight As Boolean = False

    Public DicFile As String = ""
    Public DicLabel As String = ""

    Public NewTetTurningFile As Boolean = False

#Region "Structures"

#End Region
    Public Const NBBOXBUTTONS As Short = 4

#Region "Initialize Structures"


#End Region
    'Define the configuration files, paths and utility functions
    Public NoteBookConfig_FileName As String 'Name of file that contains notebook top and side menu changes, and sets (including pages with any
    ' customized items, etc.
    Public NbExtConnections As Short 'Nb of external server or devices connected to the notebook
    Public NbPolledDevices As Short

    ''' <summary>
    ''' Returns the first existing path, trying in order: Fname as given, the notebook's folder plus
    ''' Fname's last segment, DefaultSearchPath, UserPath, and UserPath plus the bare file name.
    ''' Returns an empty string when nothing matches, and shows a message only when Silent is False.
    ''' </summary>
    Public Function GetFileLocation(ByVal Fname As String, Optional ByVal Silent As Boolean = False) As String
        Dim StdFormFilePath As String = String.Empty
        Dim upPos As Short
        Dim localpath As String
        Dim NewPath As String

        'Extract the Filename without path (via last "\")
        Dim ShortFname As String = Fname.Substring(Fname.Replace("/", "\").LastIndexOf("\") + 1) ' "/" is the separator of a path chosen in a dialog under Mono

        ' InStrRev is 1-based and returns 0 when there is no backslash, so a notebook name without
        ' a folder skips the notebook-folder test.
        upPos = InStrRev(Replace(NoteBook_FileName, "/", "\"), "\")

        If fso.FileExists(Fname) Then
            StdFormFilePath = Fname
            Return StdFormFilePath
        End If

        'Check for path pointing to process-specific config directory, change to current local dir
        If upPos > 0 Then
            localpath = Left(NoteBook_FileName, upPos)
            'Test for 1 path level down (in case editing within subdirs)
            upPos = InStrRev(Replace(Fname, "/", "\"), "\")
            ' For example, with notebook "C:\Lab\nb.lbk" and Fname "D:\old\form.txt", this tests
            ' "C:\Lab\form.txt".
            NewPath = localpath & Right(Fname, Len(Fname) - upPos)
            If fso.FileExists(NewPath) Then
                StdFormFilePath = NewPath
                Return StdFormFilePath
            End If
        End If

        ' May just be a filename
        'Test if file exists at location given by DefaultSearchPath
        If fso.FileExists(DefaultSearchPath & "\" & Fname) Then
            StdFormFilePath = DefaultSearchPath & "\" & Fname
            Return StdFormFilePath
        End If
        'Test if file exists at location UserPath
        If fso.FileExists(UserPath & "\" & Fname) Then
            StdFormFilePath = UserPath & "\" & Fname
            Return StdFormFilePath
        End If

        'test with ShortFname
        If fso.FileExists(UserPath & "\" & ShortFname) Then
            StdFormFilePath = UserPath & "\" & ShortFname
            Return StdFormFilePath
        End If

        If Not Silent Then MsgBox("File: " & Fname & " could not be found.", ErrorMsgBoxStyle, "File Location ERROR")

        Return StdFormFilePath
    End Function

    ''' <summary>
    ''' Text as it stands inside RTF markup: "\", "{" and "}" are escaped.
    ''' </summary>
    Public Function RtfText(ByVal s As String) As String
        Return Replace(Replace(Replace(s, "\", "\\"), "{", "\{"), "}", "\}")
    End Function

    ''' <summary>
    ''' Returns "" for Nothing and the input unchanged when N &lt; 1.
    ''' </summary>
    Public Function StripFileName(ByVal file_name As String, ByVal N As Integer) As String
        Dim Pos As Integer
        If file_name = Nothing Then
            StripFileName = ""
        ElseIf N < 1 Then
            StripFileName = file_name
        Else
            Dim filename As String = file_name
            ' Strip N directories off the filename and name of current dir
            For i As Integer = 1 To N
                Pos = filename.Replace("/", "\").LastIndexOf("\") ' "/" is the separator of a path chosen in a dialog under Mono
                If Pos > 0 Then
                    filename = filename.Substring(0, Pos - 1)
                Else
                    Return file_name
                End If
            Next
            Return file_name.Substring(Pos + 1)
        End If
    End Function
    ''' <summary>
    ''' Clamps Val into Min..Max, for example (15, 0, 10) gives 10 and (-3, 0, 10) gives 0. Assumes
    ''' Min &lt;= Max.
    ''' </summary>
    Public Function CoerceInt(ByVal Val As Integer, ByVal Min As Integer, ByVal Max As Integer) As Integer
        Dim res As Integer = Val
        If Val < Min Then
            res = Min
        ElseIf Val > Max Then
            res = Max
        End If
        Return res

    End Function
    ''' <summary>
    ''' Adds one file to zip as a part named after its file name, with spaces turned into
    ''' underscores. An empty FileName is skipped without a record. A name that cannot be located is
    ''' appended to FileNotFound as it was passed in, so the caller must supply a collection that is
    ''' not Nothing.
    ''' </summary>
    Public Sub AddToArchive(ByVal zip As System.IO.Packaging.Package, ByVal FileName As String, ByRef FileNotFound As Specialized.StringCollection)
        'method for wrting plain text files to a zip file
        If FileName <> String.Empty Then

            'validating the file and getting file name, but not the path
            Dim filePath As String = GetFileLocation(FileName, True)

            If filePath <> String.Empty Then
                Dim FileOName As String = filePath.Replace(" ", "_")
                ' Only the file name becomes the part name, so two files with the same name from
                ' different folders map to the same part URI, and CreatePart rejects the
                ' duplicate.
                Dim zipUri As String = "/" & IO.Path.GetFileName(FileOName)

                Dim partUri As New Uri(zipUri, UriKind.Relative)
                Dim contentType As String =
                    System.Net.Mime.MediaTypeNames.Application.Zip

                'adding the file
                Dim pkgPart As System.IO.Packaging.PackagePart =
                    zip.CreatePart(partUri, contentType,
                    System.IO.Packaging.CompressionOption.Normal)

                Dim bites As Byte() = IO.File.ReadAllBytes(filePath)
                pkgPart.GetStream().Write(bites, 0, bites.Length)

            Else
                FileNotFound.Add(FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing when ExtractFolder is empty, and creates the folder first if it does not exist.
    ''' ZipFile must be a path the Shell can open as a folder.
    ''' </summary>
    Public Sub ExtractArchive(ByVal ExtractFolder As String, ByVal ZipFile As String)
        If ExtractFolder <> String.Empty Then
            Dim shellApp As New Shell32.Shell()
            Dim dir As New System.IO.DirectoryInfo(ExtractFolder)
            If Not dir.Exists Then
                System.IO.Directory.CreateDirectory(ExtractFolder)
                MsgBox("ZipFile extraction: Directory " & ExtractFolder & " did not exist and was created.", 0 & MsgBoxStyle.MsgBoxSetForeground, "FYI")
            End If

            'grab the contents of the files
            Dim destFolder As Shell32.Folder = shellApp.NameSpace(ExtractFolder)
            Dim zippedFile As Shell32.Folder = shellApp.NameSpace(ZipFile)

            'send the contents of the zipped files into the destination folder
            destFolder.CopyHere(zippedFile.Items, 4)
        End If
    End Sub
    ''' <summary>
    ''' Picks the largest unit that fits, for example 1536 gives "1.5 KB" and 3221225472 gives "3.00
    ''' GB". GB values keep two decimals and the smaller units keep one. ULong cannot be negative,
    ''' so one of the four ranges always matches.
    ''' </summary>
    Public Function FormatBytes(ByVal ullBytes As ULong) As String
        Try
            Dim dblAns As Double
            Select Case ullBytes
                Case Is >= 1073741824 'GB
                    dblAns = CDbl(ullBytes / 1073741824)
                    Return FormatNumber(dblAns, 2) + " GB"
                Case 1048576 To 1073741823 'MB
                    dblAns = CDbl(ullBytes / 1048576)
                    Return FormatNumber(dblAns, 1) + " MB"
                Case 1024 To 1048575 'KB
                    dblAns = CDbl(ullBytes / 1024)
                    Return FormatNumber(dblAns, 1) + " KB"
                Case 0 To 1023 'Bytes
                    dblAns = CDbl(ullBytes)
                    Return FormatNumber(dblAns, 1) + " bytes"
                Case Else
                    Return ""
            End Select
        Catch
            Return ""
        Finally

        End Try
    End Function
#Region "Deuteron"
    ''' <summary>
    ''' ExactSpelling means the entry point name is used as written, with no A or W suffix lookup.
    ''' SetLastError lets callers read the native error with Marshal.GetLastWin32Error.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("LoggerDemoClient.dll", EntryPoint:="GetFloatValue",
    CharSet:=System.Runtime.InteropServices.CharSet.Unicode, ExactSpelling:=True, SetLastError:=True,
    CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)>
    Public Function DeutGetTime(ByVal Opcode As Integer, ByRef Val As Double) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("LoggerDemoClient.dll", EntryPoint:="Connect",
    CharSet:=System.Runtime.InteropServices.CharSet.Unicode, ExactSpelling:=True, SetLastError:=True,
    CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)>
    Public Function DeutConnect() As Integer
    End Function
    ''' <summary>
    ''' The text is marshalled as ANSI, unlike DeutGetTime and DeutConnect, which declare Unicode.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("LoggerDemoClient.dll", EntryPoint:="LogTextString",
    CharSet:=System.Runtime.InteropServices.CharSet.Ansi, ExactSpelling:=True, SetLastError:=True,
    CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)>
    Public Function DeutSendComment(ByVal Val As String) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("LoggerDemoClient.dll", EntryPoint:="GetString",
    CharSet:=System.Runtime.InteropServices.CharSet.Ansi, ExactSpelling:=True, SetLastError:=True,
    CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)>
    Public Function DeutGetString(ByVal Opcode As Integer, ByVal Val() As Byte) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("LoggerDemoClient.dll", EntryPoint:="Execute",
    CharSet:=System.Runtime.InteropServices.CharSet.Ansi, ExactSpelling:=True, SetLastError:=True,
    CallingConvention:=System.Runtime.InteropServices.CallingConvention.StdCall)>
    Public Function DeutExec(ByVal Opcode As Integer) As Integer

    End Function
    ''' <summary>
    ''' Upper bound 128 gives a 129-byte buffer, which is meant to be passed as Val to
    ''' DeutGetString.
    ''' </summary>
    Public DeutStr(128) As Byte
#End Region
#Region "Create Excel Application Object"

#End Region

#Region "INI variables"

#End Region

#Region "Documents properties (variables,...)"

#End Region
End Module
