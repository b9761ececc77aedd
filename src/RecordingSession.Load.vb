Imports System.IO
Imports i00SpellCheck

Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form

	Private WithEvents MruList0 As MruList
	Public WithEvents TmplList0 As TmplList
	Public WithEvents AnnFileList As AnnList

	Private Sub RecordingSession_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Integer
		Dim args As String()

		args = Environment.GetCommandLineArgs

		NBRecords = 0
		CurrRecordDisplayed = 1
		ClearRecord()

		'----- Define an empty record for notebook -----
		For I = 0 To MAXNBRECORDS
			' Both SessionRecords and PageEdited must have an upper bound of at least 301, because
			' this loop touches indices 0 through 301 (302 entries).
			SessionRecords(I).InitializeLinks()
			PageEdited(I) = False
		Next I

		'Initialize main form variables
		NoteBook_FileName = String.Empty
		NoteBookConfig_FileName = String.Empty
		LBCleanExitDone = False
		CleanExitDone = False
		AutoSaving = False

		' ----- Main covnanienee timer for the GUI. Count down min (This trigger performance snapshots and auto backup)
		NoteBookTimer.Interval = 1000

		' ----- Auto save timer ----
		SaveTimer.Interval = AutoSaveTime * 1000 'Time in msec, local variable in min
		' Interval is in milliseconds, so AutoSaveTime is counted in seconds here, e.g. 300 gives
		' 300000 ms, which is five minutes. The interval is taken before ReadConfigFile runs
		' below, so a value read from the config does not change it here. Timer.Interval rejects
		' zero or negative values.
		SaveTimer.Enabled = True ' Start the auto-save timer
		MainAutoSave.BackColor = Color.Red

		'Initialize new object connection related variables and GUI
		ExternalTimer.Interval = 5000
		ExternalTimer.Enabled = False
		TimeStampLbl.Visible = False
		ProgressBar.Visible = False
		Title.Text = "Electronic LabBook"
		' ---- COM Ports polling timer ----
		ExtDevicePollTimer.Interval = 500
		ExtDevicePollTimer.Enabled = False
		NbPolledDevices = 0
		' ----- Initialize external devices connections LEDs
		NbExtConnections = 0
		' With no connections yet, the label shows "0" on an orange background.
		ExternalConnect.Text = NbExtConnections
		ExternalConnect.BackColor = Color.Orange
		' ----- Cheetah.....
		CheetahOn = False
		ConnectCheetah.Image = My.Resources.Resources.Disconnected
		' ----- Other devices -----
		TrackerOn = False
		ConnectToTrackerToolStripMenuItem.Image = My.Resources.Resources.Disconnected
		VideoRecordOn = False
		ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.Resources.Disconnected
		MatlabOn = False
		ConnectToMatlabToolStripMenuItem.Image = My.Resources.Resources.Disconnected
		DeuteronOn = False
		ConnectToDeuteronToolStripMenuItem.Image = My.Resources.Resources.Disconnected
		SoundPlayerOn = False
		ConnectToSoundPlayerToolStripMenuItem.Image = My.Resources.Resources.Disconnected
		BBoxOn = False
		ConnectToButtonBoxToolStripMenuItem.Image = My.Resources.Resources.Disconnected

		' This is set before the announcement file lookup below, which builds its path from it.
		DefaultAnnouncePath = ProgPath

		' ----- Find, Check and Load the config file -----

		Dim info As New System.IO.DirectoryInfo(UserPath)
		Dim fileInfo As New System.IO.FileInfo(UserPath & "\LBConfig.txt")

		Try
			' The profile is rebuilt when either the folder or LBConfig.txt is missing. Or
			' evaluates both tests, which is harmless here.
			If Not info.Exists Or Not fileInfo.Exists Then
				Directory.CreateDirectory(UserPath)
				' An AllDocs.zip already in UserPath is overwritten, so a missing LBConfig.txt is
				' restored from it.
				File.Copy(ProgPath & "\AllDocs.zip", UserPath & "\AllDocs.zip", True)
				ExtractArchive(UserPath, UserPath & "\AllDocs.zip")
				MsgBox("FYI: A new user profile was created in " & UserPath, InfoMsgBoxStyle, "FYI")
			End If
		Catch e As Exception
			' Startup continues after this error, and the config is still read below.
			MsgBox("Error creating a user profile :" & UserPath & vbCrLf & e.Message, ErrorMsgBoxStyle, "User Profile ERROR")
		End Try

		LBConfig_FileName = GetFileLocation(UserPath & "\LBConfig.txt", False)
		ReadConfigFile(LBConfig_FileName)


		' ----- Read LabBook settings 
		ButtonConfig_FileName = GetFileLocation("ButtonConfig.txt", False)
		Setup_Buttons(12S)

		' ----- Read LabBook sound files config file -----
		SoundConfig_FileName = GetFileLocation("SoundConfig.txt", False)
		Setup_Sounds(20S)

		RecSessionActive = True

		' ----- Default records -----
		AnyLBChanges = False

		' ----- The notebook header has 6 fields: template, buttons, sounds, announce, notebook config, backup location
		NHeaderFields = 6

		' --------------------------------------------------------------------------
		' ----- LOADING DEFAULT NOTEBOOK CONFIG FILE
		' --------------------------------------------------------------------------

		'----- DEFAULT NOTEBOOK CONFIGURATION FILE LOADING
		'Look in the Data directory for the default configuration file

		NoteBookConfig_FileName = GetFileLocation("DefaultNoteBookConfig.txt", False)
		' ------ Load the default font for normal entries
		ChooseNormalFont_Click(eventSender, eventArgs)

		' Load the default announcements file????
		Announce_FileName = GetFileLocation(DefaultAnnouncePath & "\" & DefaultAnnounceFile, True)
		AnnFileList = New AnnList("LabBook", 10)
		Show_Announce(Announce_FileName)
		' ----- Define
		EditConfig_FileName = String.Empty
		ConfigFileType = 0
		' --- Initialize and read configuration files for webcam and microscope control
		WebCamOn = False
		MicroOn = False
		ExcelOn = False

		' --- Clear the notewindow context menu (right-click)
		NoteContextMenu.Items.Clear()

		' --- Clear date chooser tool
		Calendar.Visible = False

		'----- Recent notebook load/save chain
		MruList0 = New MruList("LabBook", mnuRecent, 10)

		' The window size is captured here as a baseline once the form has loaded.
		WinHeight = Height
		WinWidth = Width

		' ----- Assign a global note page word dictionary
		' This hooks an event handler that will have to control the opening and closing of the spell checker
		AddHandler i00SpellCheck.SpellCheckControlExtension.SpellCheckControlAdded, AddressOf SpellCheckControlAdded
		AddHandler i00SpellCheck.SpellCheckControlExtension.SpellCheckControlRemoved, AddressOf SpellCheckControlRemoved

		Dim settings As New i00SpellCheck.SpellCheckSettings()
		' This stays unchecked to match ShowMistakes = False, so the checkbox and the checker
		' agree at startup.
		DynSpellCheck.Checked = False
		settings.DoSubforms = True
		settings.ShowMistakes = False
		SessionNote.EnableSpellCheck(settings)
		MistakeStyle.SelectedIndex = 0 ' 1==Animated

		DicFile = GetFileLocation(UserPath & "\LBdic.dic", True)
		' An empty result means the user dictionary was not found, and only then is the copy from
		' ProgPath tried.
		If DicFile = String.Empty Then
			' In the unlikely absence of the default LabBook dictionary file, we search for it in the distribution directory ...

			DicFile = GetFileLocation(ProgPath & "\dic.dic", True)
			If DicFile <> String.Empty Then
				'.. then copy it to the user profile directory ...
				File.Copy(ProgPath & "\dic.dic", UserPath & "\LBdic.dic")

				'... and reload it from the user profile dic file.
				DicFile = GetFileLocation(UserPath & "\LBdic.dic", False)

				Dim Dictionary As New Dictionary(DicFile)
				With SessionNote.SpellCheck(True, Nothing)
					.CurrentDictionary = Dictionary
				End With
				' A count of 1 gives "Dictionary: 1 word", and 2500 gives "Dictionary: 2500
				' words".
				DicLabel = "Dictionary: " & Dictionary.Count & " word" & If(Dictionary.Count = 1, "", "s")
			Else
				MsgBox("Warning: The default dictionary for the spell checker was not found in " & ProgPath, WarningMsgBoxStyle, "No Dictionary")
				DicLabel = "No dictionary loaded"
			End If
		Else
			' This is the normal path, where the user profile already holds LBdic.dic.
			Dim Dictionary As New Dictionary(DicFile)
			With SessionNote.SpellCheck(True, Nothing)
				.CurrentDictionary = Dictionary
			End With
			DicLabel = "Dictionary: " & Dictionary.Count & " word" & If(Dictionary.Count = 1, "", "s")
		End If

		CurrentPageTemplateFile = ""
		PageTemplate = ""
		TmplList0 = New TmplList("LabBook", PageTemplateToolStripMenuItem, 7)
		NoTemplateToolStripMenuItem.Checked = True
		' The template list tracks the checked item through Lastmnu, so it starts on "No
		' template", which is checked above.
		TmplList0.Lastmnu = NoTemplateToolStripMenuItem

		' Only indices 1 to 5 are reset, and element 0 is left untouched.
		For I = 1 To NBCOUNTERS
			CounterVal(I) = 0
			CounterString(I) = ""
		Next

		' args(0) is the program path, so a notebook can only come from args(1), and any further
		' arguments are ignored. The /regserver and /unregserver switches are compared in lower
		' case and never opened as files.
		If args.Length > 1 Then
			' --- To avoid accidental loss of data and good traceability, we assume 
			' that command line arguments in 1st position designate files that should be opened at startup
			If args(1).ToLower <> "/regserver" _
				And args(1).ToLower <> "/unregserver" Then
				Open_GivenNotebook(args(1))
			End If

		End If

	End Sub

End Class
