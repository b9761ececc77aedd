Partial Class RecordingSession
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecordingSession))
        Me.RecSessionToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimeStampLbl = New System.Windows.Forms.Label()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.DoClipLink = New System.Windows.Forms.Button()
        Me.OpaqBtn = New System.Windows.Forms.Button()
        Me.LTimers = New System.Windows.Forms.Button()
        Me.ViewNext = New System.Windows.Forms.Button()
        Me.ViewPrevious = New System.Windows.Forms.Button()
        Me.LCounters = New System.Windows.Forms.Button()
        Me.ViewCurLinks = New System.Windows.Forms.Button()
        Me.MainAutoSave = New System.Windows.Forms.Label()
        Me.ExternalConnect = New System.Windows.Forms.Label()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportAndMergeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PackTheLabBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabBookPropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportRTF = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportHTML = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToRawTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecent = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.FileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteUnformattedTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertPageBefore = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindReplaceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.PageTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditTheSpellCheckDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectCheetah = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetCheetahDataFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheetahInteractionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewCheetahData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToTrackerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackerAloneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LickAndRunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TandSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectFromTrackerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackerInteractionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToMatlabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestMatlabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToEmpathyBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToVideoRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleCameraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DualCameraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TripleCamerasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisconnectFromVideoRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToDeuteronToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToSoundPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundPlayerInteractionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConnectToButtonBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonBoxInteractionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.SequencerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewTurningFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartTurningSessionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncludeTetPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncludeFileNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsIncludeClip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsLinkClip = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkAFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LastFormMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TakeWebcamPicturesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AudioPlaybackrecordingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetBackupLocation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.NoteBookConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoundConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnnouncementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualTutorialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutLabbookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._User_9 = New System.Windows.Forms.Button()
        Me._User_8 = New System.Windows.Forms.Button()
        Me._User_7 = New System.Windows.Forms.Button()
        Me.SaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ExternalTimer = New System.Windows.Forms.Timer(Me.components)
        Me._User_6 = New System.Windows.Forms.Button()
        Me._User_5 = New System.Windows.Forms.Button()
        Me._User_4 = New System.Windows.Forms.Button()
        Me._User_3 = New System.Windows.Forms.Button()
        Me._User_2 = New System.Windows.Forms.Button()
        Me._User_1 = New System.Windows.Forms.Button()
        Me._User_0 = New System.Windows.Forms.Button()
        Me.NoteBookTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NbLinksLbl = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.Label()
        Me.MoDateLabel = New System.Windows.Forms.Label()
        Me.CrDateLabel = New System.Windows.Forms.Label()
        Me.RecNB = New System.Windows.Forms.Label()
        Me.User = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me._User_10 = New System.Windows.Forms.Button()
        Me._User_11 = New System.Windows.Forms.Button()
        Me.ToolStripMain = New System.Windows.Forms.ToolStrip()
        Me.ChooseNew = New System.Windows.Forms.ToolStripButton()
        Me.ChooseOpen = New System.Windows.Forms.ToolStripButton()
        Me.ChooseSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChooseNormalFont = New System.Windows.Forms.ToolStripButton()
        Me.ChooseFont = New System.Windows.Forms.ToolStripButton()
        Me.TextSizeUp = New System.Windows.Forms.ToolStripButton()
        Me.FontSizeLbl = New System.Windows.Forms.ToolStripLabel()
        Me.TextSizeMinus = New System.Windows.Forms.ToolStripButton()
        Me.ChooseColor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChooseBold = New System.Windows.Forms.ToolStripButton()
        Me.ChooseItalic = New System.Windows.Forms.ToolStripButton()
        Me.ChooseUnderline = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AllignLeft = New System.Windows.Forms.ToolStripButton()
        Me.tbrCenter = New System.Windows.Forms.ToolStripButton()
        Me.AlignRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Bullets = New System.Windows.Forms.ToolStripButton()
        Me.SpacingToolMenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SingleSpaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.onepointfiveSpaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoubleSpaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.ZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Caldr = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSpellCheck = New System.Windows.Forms.ToolStripLabel()
        Me.MistakeStyle = New System.Windows.Forms.ToolStripComboBox()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.NoteContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Calendar = New System.Windows.Forms.MonthCalendar()
        Me.TiTleBox = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog()
        Me.DynSpellCheck = New System.Windows.Forms.CheckBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.SessionNote = New System.Windows.Forms.RichTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.ExtDevicePollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu.SuspendLayout()
        CType(Me.User,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToolStripMain.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.SuspendLayout
        '
        'RecSessionToolTip
        '
        Me.RecSessionToolTip.AutoPopDelay = 5000
        Me.RecSessionToolTip.InitialDelay = 500
        Me.RecSessionToolTip.ReshowDelay = 100
        '
        'TimeStampLbl
        '
        Me.TimeStampLbl.BackColor = System.Drawing.SystemColors.Window
        Me.TimeStampLbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TimeStampLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeStampLbl.Font = New System.Drawing.Font("Arial", 8.765218!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TimeStampLbl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TimeStampLbl.Location = New System.Drawing.Point(620, 65)
        Me.TimeStampLbl.Name = "TimeStampLbl"
        Me.TimeStampLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeStampLbl.Size = New System.Drawing.Size(130, 21)
        Me.TimeStampLbl.TabIndex = 19
        Me.TimeStampLbl.Text = "0"
        Me.TimeStampLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RecSessionToolTip.SetToolTip(Me.TimeStampLbl, "External Timestamp")
        '
        'TimeLabel
        '
        Me.TimeLabel.BackColor = System.Drawing.SystemColors.Window
        Me.TimeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TimeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TimeLabel.Font = New System.Drawing.Font("Arial", 11.89565!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TimeLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TimeLabel.Location = New System.Drawing.Point(756, 61)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TimeLabel.Size = New System.Drawing.Size(99, 25)
        Me.TimeLabel.TabIndex = 1
        Me.TimeLabel.Text = "0"
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RecSessionToolTip.SetToolTip(Me.TimeLabel, "Current computer time")
        '
        'DoClipLink
        '
        Me.DoClipLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.DoClipLink.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.DoClipLink.Location = New System.Drawing.Point(731, 710)
        Me.DoClipLink.Name = "DoClipLink"
        Me.DoClipLink.Size = New System.Drawing.Size(121, 29)
        Me.DoClipLink.TabIndex = 35
        Me.DoClipLink.Text = "Link ClipBoard"
        Me.RecSessionToolTip.SetToolTip(Me.DoClipLink, "Links the current content of the clipboard")
        Me.DoClipLink.UseVisualStyleBackColor = false
        '
        'OpaqBtn
        '
        Me.OpaqBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.OpaqBtn.FlatAppearance.BorderSize = 2
        Me.OpaqBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OpaqBtn.Font = New System.Drawing.Font("Tahoma", 6.886957!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.OpaqBtn.Location = New System.Drawing.Point(784, 0)
        Me.OpaqBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.OpaqBtn.Name = "OpaqBtn"
        Me.OpaqBtn.Size = New System.Drawing.Size(75, 26)
        Me.OpaqBtn.TabIndex = 59
        Me.OpaqBtn.Text = "Opacify"
        Me.OpaqBtn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RecSessionToolTip.SetToolTip(Me.OpaqBtn, "Makes this window opaque or transparent")
        Me.OpaqBtn.UseVisualStyleBackColor = false
        '
        'LTimers
        '
        Me.LTimers.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.LTimers.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTimers.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LTimers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTimers.Location = New System.Drawing.Point(7, 666)
        Me.LTimers.Name = "LTimers"
        Me.LTimers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTimers.Size = New System.Drawing.Size(98, 29)
        Me.LTimers.TabIndex = 27
        Me.LTimers.Text = "Timers"
        Me.RecSessionToolTip.SetToolTip(Me.LTimers, "Start Timers")
        Me.LTimers.UseVisualStyleBackColor = false
        '
        'ViewNext
        '
        Me.ViewNext.BackColor = System.Drawing.Color.Transparent
        Me.ViewNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ViewNext.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ViewNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ViewNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewNext.Image = CType(resources.GetObject("ViewNext.Image"),System.Drawing.Image)
        Me.ViewNext.Location = New System.Drawing.Point(221, 707)
        Me.ViewNext.Margin = New System.Windows.Forms.Padding(1)
        Me.ViewNext.Name = "ViewNext"
        Me.ViewNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ViewNext.Size = New System.Drawing.Size(32, 32)
        Me.ViewNext.TabIndex = 3
        Me.ViewNext.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RecSessionToolTip.SetToolTip(Me.ViewNext, "Next Page")
        Me.ViewNext.UseVisualStyleBackColor = false
        '
        'ViewPrevious
        '
        Me.ViewPrevious.BackColor = System.Drawing.Color.Transparent
        Me.ViewPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ViewPrevious.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.ViewPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewPrevious.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ViewPrevious.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewPrevious.Image = CType(resources.GetObject("ViewPrevious.Image"),System.Drawing.Image)
        Me.ViewPrevious.Location = New System.Drawing.Point(130, 707)
        Me.ViewPrevious.Margin = New System.Windows.Forms.Padding(1)
        Me.ViewPrevious.Name = "ViewPrevious"
        Me.ViewPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ViewPrevious.Size = New System.Drawing.Size(32, 32)
        Me.ViewPrevious.TabIndex = 2
        Me.ViewPrevious.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RecSessionToolTip.SetToolTip(Me.ViewPrevious, "Previous Page")
        Me.ViewPrevious.UseVisualStyleBackColor = false
        '
        'LCounters
        '
        Me.LCounters.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.LCounters.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCounters.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LCounters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCounters.Location = New System.Drawing.Point(7, 701)
        Me.LCounters.Name = "LCounters"
        Me.LCounters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCounters.Size = New System.Drawing.Size(98, 29)
        Me.LCounters.TabIndex = 60
        Me.LCounters.Text = "Counters"
        Me.RecSessionToolTip.SetToolTip(Me.LCounters, "Start Counters")
        Me.LCounters.UseVisualStyleBackColor = false
        '
        'ViewCurLinks
        '
        Me.ViewCurLinks.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.ViewCurLinks.Cursor = System.Windows.Forms.Cursors.Default
        Me.ViewCurLinks.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ViewCurLinks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewCurLinks.Location = New System.Drawing.Point(513, 710)
        Me.ViewCurLinks.Name = "ViewCurLinks"
        Me.ViewCurLinks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ViewCurLinks.Size = New System.Drawing.Size(152, 29)
        Me.ViewCurLinks.TabIndex = 11
        Me.ViewCurLinks.Text = "View Current Links"
        Me.RecSessionToolTip.SetToolTip(Me.ViewCurLinks, "View the links associated with this page")
        Me.ViewCurLinks.UseVisualStyleBackColor = false
        '
        'MainAutoSave
        '
        Me.MainAutoSave.AutoSize = true
        Me.MainAutoSave.Location = New System.Drawing.Point(840, 106)
        Me.MainAutoSave.Name = "MainAutoSave"
        Me.MainAutoSave.Size = New System.Drawing.Size(17, 16)
        Me.MainAutoSave.TabIndex = 56
        Me.MainAutoSave.Text = "S"
        Me.RecSessionToolTip.SetToolTip(Me.MainAutoSave, "Autosave")
        '
        'ExternalConnect
        '
        Me.ExternalConnect.AutoSize = true
        Me.ExternalConnect.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ExternalConnect.Location = New System.Drawing.Point(31, 87)
        Me.ExternalConnect.Margin = New System.Windows.Forms.Padding(0)
        Me.ExternalConnect.MaximumSize = New System.Drawing.Size(100, 0)
        Me.ExternalConnect.MinimumSize = New System.Drawing.Size(45, 25)
        Me.ExternalConnect.Name = "ExternalConnect"
        Me.ExternalConnect.Size = New System.Drawing.Size(45, 25)
        Me.ExternalConnect.TabIndex = 62
        Me.ExternalConnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RecSessionToolTip.SetToolTip(Me.ExternalConnect, "Is LabBook connected to an external program?")
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MainMenu.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.EditToolStripMenuItem, Me.ToolStripDropDownButton3, Me.ToolStripDropDownButton2, Me.Tools, Me.HelpToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Margin = New System.Windows.Forms.Padding(3)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(861, 25)
        Me.MainMenu.TabIndex = 33
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileNew, Me.LBFileOpen, Me.LBFileSave, Me.FileSaveAs, Me.ImportAndMergeToolStripMenuItem, Me.ToolStripSeparator5, Me.PackTheLabBookToolStripMenuItem, Me.LabBookPropertiesToolStripMenuItem, Me.ToolStripSeparator27, Me.ExportRTF, Me.ExportHTML, Me.ExportToRawTextToolStripMenuItem, Me.ToolStripSeparator7, Me.PageSetupToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripSeparator10, Me.mnuRecent, Me.ToolStripSeparator13, Me.FileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(38, 21)
        Me.mnuFile.Text = "File"
        '
        'FileNew
        '
        Me.FileNew.Name = "FileNew"
        Me.FileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.FileNew.Size = New System.Drawing.Size(208, 24)
        Me.FileNew.Text = "New..."
        '
        'LBFileOpen
        '
        Me.LBFileOpen.Name = "LBFileOpen"
        Me.LBFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O),System.Windows.Forms.Keys)
        Me.LBFileOpen.Size = New System.Drawing.Size(208, 24)
        Me.LBFileOpen.Text = "Open..."
        '
        'LBFileSave
        '
        Me.LBFileSave.Name = "LBFileSave"
        Me.LBFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S),System.Windows.Forms.Keys)
        Me.LBFileSave.Size = New System.Drawing.Size(208, 24)
        Me.LBFileSave.Text = "Save"
        '
        'FileSaveAs
        '
        Me.FileSaveAs.Name = "FileSaveAs"
        Me.FileSaveAs.Size = New System.Drawing.Size(208, 24)
        Me.FileSaveAs.Text = "Save As..."
        '
        'ImportAndMergeToolStripMenuItem
        '
        Me.ImportAndMergeToolStripMenuItem.Name = "ImportAndMergeToolStripMenuItem"
        Me.ImportAndMergeToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.ImportAndMergeToolStripMenuItem.Text = "Import and Merge ..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(205, 6)
        '
        'PackTheLabBookToolStripMenuItem
        '
        Me.PackTheLabBookToolStripMenuItem.Name = "PackTheLabBookToolStripMenuItem"
        Me.PackTheLabBookToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.PackTheLabBookToolStripMenuItem.Text = "Pack the LabBook"
        '
        'LabBookPropertiesToolStripMenuItem
        '
        Me.LabBookPropertiesToolStripMenuItem.Name = "LabBookPropertiesToolStripMenuItem"
        Me.LabBookPropertiesToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.LabBookPropertiesToolStripMenuItem.Text = "LabBook Properties"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(205, 6)
        '
        'ExportRTF
        '
        Me.ExportRTF.Name = "ExportRTF"
        Me.ExportRTF.Size = New System.Drawing.Size(208, 24)
        Me.ExportRTF.Text = "Export to RTF"
        '
        'ExportHTML
        '
        Me.ExportHTML.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleToolStripMenuItem, Me.FullToolStripMenuItem})
        Me.ExportHTML.Name = "ExportHTML"
        Me.ExportHTML.Size = New System.Drawing.Size(208, 24)
        Me.ExportHTML.Text = "Export to HTML"
        '
        'SimpleToolStripMenuItem
        '
        Me.SimpleToolStripMenuItem.Name = "SimpleToolStripMenuItem"
        Me.SimpleToolStripMenuItem.Size = New System.Drawing.Size(121, 24)
        Me.SimpleToolStripMenuItem.Text = "Simple"
        '
        'FullToolStripMenuItem
        '
        Me.FullToolStripMenuItem.Name = "FullToolStripMenuItem"
        Me.FullToolStripMenuItem.Size = New System.Drawing.Size(121, 24)
        Me.FullToolStripMenuItem.Text = "Full"
        '
        'ExportToRawTextToolStripMenuItem
        '
        Me.ExportToRawTextToolStripMenuItem.Name = "ExportToRawTextToolStripMenuItem"
        Me.ExportToRawTextToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.ExportToRawTextToolStripMenuItem.Text = "Export to Raw Text"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(205, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Page Preview"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P),System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
        Me.PrintToolStripMenuItem.Text = "Print Page ..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(205, 6)
        '
        'mnuRecent
        '
        Me.mnuRecent.Name = "mnuRecent"
        Me.mnuRecent.Size = New System.Drawing.Size(208, 24)
        Me.mnuRecent.Text = "Recent Files"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(205, 6)
        '
        'FileExit
        '
        Me.FileExit.Name = "FileExit"
        Me.FileExit.Size = New System.Drawing.Size(208, 24)
        Me.FileExit.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.SelectAllToolStripMenuItem, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.PasteUnformattedTextToolStripMenuItem, Me.ToolStripSeparator8, Me.InsertPageBefore, Me.InsertTable, Me.ToolStripSeparator11, Me.FindReplaceMenuItem, Me.ToolStripSeparator15, Me.PageTemplateToolStripMenuItem, Me.ToolStripSeparator16, Me.EditTheSpellCheckDictionaryToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(43, 21)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z),System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.UndoToolStripMenuItem.Text = "Undo "
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl-Y"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y),System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.RedoToolStripMenuItem.Text = "Redo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(261, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A),System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X),System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C),System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V),System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'PasteUnformattedTextToolStripMenuItem
        '
        Me.PasteUnformattedTextToolStripMenuItem.Name = "PasteUnformattedTextToolStripMenuItem"
        Me.PasteUnformattedTextToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.PasteUnformattedTextToolStripMenuItem.Text = "Paste Unformatted Text"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(261, 6)
        '
        'InsertPageBefore
        '
        Me.InsertPageBefore.Name = "InsertPageBefore"
        Me.InsertPageBefore.Size = New System.Drawing.Size(264, 24)
        Me.InsertPageBefore.Text = "Insert Page Before"
        '
        'InsertTable
        '
        Me.InsertTable.Name = "InsertTable"
        Me.InsertTable.Size = New System.Drawing.Size(264, 24)
        Me.InsertTable.Text = "Insert Table..."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(261, 6)
        '
        'FindReplaceMenuItem
        '
        Me.FindReplaceMenuItem.Name = "FindReplaceMenuItem"
        Me.FindReplaceMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.FindReplaceMenuItem.Text = "Find and Replace..."
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(261, 6)
        '
        'PageTemplateToolStripMenuItem
        '
        Me.PageTemplateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoTemplateToolStripMenuItem, Me.ToolStripSeparator17})
        Me.PageTemplateToolStripMenuItem.Name = "PageTemplateToolStripMenuItem"
        Me.PageTemplateToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.PageTemplateToolStripMenuItem.Text = "Page Template"
        '
        'NoTemplateToolStripMenuItem
        '
        Me.NoTemplateToolStripMenuItem.Name = "NoTemplateToolStripMenuItem"
        Me.NoTemplateToolStripMenuItem.Size = New System.Drawing.Size(114, 24)
        Me.NoTemplateToolStripMenuItem.Text = "None"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(111, 6)
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(261, 6)
        '
        'EditTheSpellCheckDictionaryToolStripMenuItem
        '
        Me.EditTheSpellCheckDictionaryToolStripMenuItem.Name = "EditTheSpellCheckDictionaryToolStripMenuItem"
        Me.EditTheSpellCheckDictionaryToolStripMenuItem.Size = New System.Drawing.Size(264, 24)
        Me.EditTheSpellCheckDictionaryToolStripMenuItem.Text = "Edit the SpellCheck Dictionary"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectCheetah, Me.GetCheetahDataFolderToolStripMenuItem, Me.CheetahInteractionToolStripMenuItem, Me.ViewCheetahData, Me.ToolStripSeparator18, Me.ConnectToTrackerToolStripMenuItem, Me.DisconnectFromTrackerToolStripMenuItem, Me.TrackerInteractionToolStripMenuItem, Me.ToolStripSeparator20, Me.ConnectToMatlabToolStripMenuItem, Me.TestMatlabToolStripMenuItem, Me.ToolStripSeparator22, Me.ConnectToEmpathyBoxToolStripMenuItem, Me.ToolStripSeparator21, Me.ConnectToVideoRecordToolStripMenuItem, Me.DisconnectFromVideoRecordToolStripMenuItem, Me.ToolStripSeparator24, Me.ConnectToDeuteronToolStripMenuItem, Me.GetStatusToolStripMenuItem, Me.ToolStripSeparator26, Me.ConnectToSoundPlayerToolStripMenuItem, Me.SoundPlayerInteractionToolStripMenuItem, Me.ToolStripSeparator23, Me.ConnectToButtonBoxToolStripMenuItem, Me.ButtonBoxInteractionToolStripMenuItem, Me.ToolStripSeparator28, Me.SequencerToolStripMenuItem})
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(134, 21)
        Me.ToolStripDropDownButton3.Text = "External-Functions"
        '
        'ConnectCheetah
        '
        Me.ConnectCheetah.Image = My.Resources.Resources.Disconnected
        Me.ConnectCheetah.Name = "ConnectCheetah"
        Me.ConnectCheetah.Size = New System.Drawing.Size(311, 26)
        Me.ConnectCheetah.Text = "(Dis)Connect (from)to Cheetah"
        '
        'GetCheetahDataFolderToolStripMenuItem
        '
        Me.GetCheetahDataFolderToolStripMenuItem.Name = "GetCheetahDataFolderToolStripMenuItem"
        Me.GetCheetahDataFolderToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.GetCheetahDataFolderToolStripMenuItem.Text = "Include Cheetah Data Folder"
        '
        'CheetahInteractionToolStripMenuItem
        '
        Me.CheetahInteractionToolStripMenuItem.Name = "CheetahInteractionToolStripMenuItem"
        Me.CheetahInteractionToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.CheetahInteractionToolStripMenuItem.Text = "Cheetah Interaction"
        '
        'ViewCheetahData
        '
        Me.ViewCheetahData.Name = "ViewCheetahData"
        Me.ViewCheetahData.Size = New System.Drawing.Size(311, 26)
        Me.ViewCheetahData.Text = "Cheetah Command Center"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToTrackerToolStripMenuItem
        '
        Me.ConnectToTrackerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrackerAloneToolStripMenuItem, Me.LickAndRunToolStripMenuItem, Me.TandSToolStripMenuItem, Me.ImageServerToolStripMenuItem})
        Me.ConnectToTrackerToolStripMenuItem.Image = My.Resources.Resources.Disconnected
        Me.ConnectToTrackerToolStripMenuItem.Name = "ConnectToTrackerToolStripMenuItem"
        Me.ConnectToTrackerToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToTrackerToolStripMenuItem.Text = "Connect to Tracker"
        '
        'TrackerAloneToolStripMenuItem
        '
        Me.TrackerAloneToolStripMenuItem.Name = "TrackerAloneToolStripMenuItem"
        Me.TrackerAloneToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.TrackerAloneToolStripMenuItem.Text = "Tracker Alone"
        '
        'LickAndRunToolStripMenuItem
        '
        Me.LickAndRunToolStripMenuItem.Name = "LickAndRunToolStripMenuItem"
        Me.LickAndRunToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.LickAndRunToolStripMenuItem.Text = "Lick and Run"
        '
        'TandSToolStripMenuItem
        '
        Me.TandSToolStripMenuItem.Name = "TandSToolStripMenuItem"
        Me.TandSToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.TandSToolStripMenuItem.Text = "Tracker and Sounds"
        '
        'ImageServerToolStripMenuItem
        '
        Me.ImageServerToolStripMenuItem.Name = "ImageServerToolStripMenuItem"
        Me.ImageServerToolStripMenuItem.Size = New System.Drawing.Size(205, 24)
        Me.ImageServerToolStripMenuItem.Text = "ImageServer"
        '
        'DisconnectFromTrackerToolStripMenuItem
        '
        Me.DisconnectFromTrackerToolStripMenuItem.Name = "DisconnectFromTrackerToolStripMenuItem"
        Me.DisconnectFromTrackerToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.DisconnectFromTrackerToolStripMenuItem.Text = "Disconnect from Tracker"
        '
        'TrackerInteractionToolStripMenuItem
        '
        Me.TrackerInteractionToolStripMenuItem.Name = "TrackerInteractionToolStripMenuItem"
        Me.TrackerInteractionToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.TrackerInteractionToolStripMenuItem.Text = "Tracker Interaction"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToMatlabToolStripMenuItem
        '
        Me.ConnectToMatlabToolStripMenuItem.Image = My.Resources.Resources.Disconnected
        Me.ConnectToMatlabToolStripMenuItem.Name = "ConnectToMatlabToolStripMenuItem"
        Me.ConnectToMatlabToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToMatlabToolStripMenuItem.Text = "(Dis)Connect (from)to Matlab"
        '
        'TestMatlabToolStripMenuItem
        '
        Me.TestMatlabToolStripMenuItem.Name = "TestMatlabToolStripMenuItem"
        Me.TestMatlabToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.TestMatlabToolStripMenuItem.Text = "Matlab Interaction"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToEmpathyBoxToolStripMenuItem
        '
        Me.ConnectToEmpathyBoxToolStripMenuItem.Image = My.Resources.Resources.Disconnected
        Me.ConnectToEmpathyBoxToolStripMenuItem.Name = "ConnectToEmpathyBoxToolStripMenuItem"
        Me.ConnectToEmpathyBoxToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToEmpathyBoxToolStripMenuItem.Text = "(Dis)Connect to (from) Empathy Box"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToVideoRecordToolStripMenuItem
        '
        Me.ConnectToVideoRecordToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleCameraToolStripMenuItem, Me.DualCameraToolStripMenuItem, Me.TripleCamerasToolStripMenuItem})
        Me.ConnectToVideoRecordToolStripMenuItem.Image = My.Resources.Resources.Disconnected
        Me.ConnectToVideoRecordToolStripMenuItem.Name = "ConnectToVideoRecordToolStripMenuItem"
        Me.ConnectToVideoRecordToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToVideoRecordToolStripMenuItem.Text = "Connect to VideoRecord"
        '
        'SingleCameraToolStripMenuItem
        '
        Me.SingleCameraToolStripMenuItem.Name = "SingleCameraToolStripMenuItem"
        Me.SingleCameraToolStripMenuItem.Size = New System.Drawing.Size(171, 24)
        Me.SingleCameraToolStripMenuItem.Text = "Single Camera"
        '
        'DualCameraToolStripMenuItem
        '
        Me.DualCameraToolStripMenuItem.Name = "DualCameraToolStripMenuItem"
        Me.DualCameraToolStripMenuItem.Size = New System.Drawing.Size(171, 24)
        Me.DualCameraToolStripMenuItem.Text = "Dual Cameras"
        '
        'TripleCamerasToolStripMenuItem
        '
        Me.TripleCamerasToolStripMenuItem.Name = "TripleCamerasToolStripMenuItem"
        Me.TripleCamerasToolStripMenuItem.Size = New System.Drawing.Size(171, 24)
        Me.TripleCamerasToolStripMenuItem.Text = "Triple Cameras"
        '
        'DisconnectFromVideoRecordToolStripMenuItem
        '
        Me.DisconnectFromVideoRecordToolStripMenuItem.Name = "DisconnectFromVideoRecordToolStripMenuItem"
        Me.DisconnectFromVideoRecordToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.DisconnectFromVideoRecordToolStripMenuItem.Text = "Disconnect from VideoRecord"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToDeuteronToolStripMenuItem
        '
        Me.ConnectToDeuteronToolStripMenuItem.Image = My.Resources.Resources.Disconnected
        Me.ConnectToDeuteronToolStripMenuItem.Name = "ConnectToDeuteronToolStripMenuItem"
        Me.ConnectToDeuteronToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToDeuteronToolStripMenuItem.Text = "(Dis)Connect to (from) Deuteron"
        '
        'GetStatusToolStripMenuItem
        '
        Me.GetStatusToolStripMenuItem.Name = "GetStatusToolStripMenuItem"
        Me.GetStatusToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.GetStatusToolStripMenuItem.Text = "Get Status"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToSoundPlayerToolStripMenuItem
        '
        Me.ConnectToSoundPlayerToolStripMenuItem.Name = "ConnectToSoundPlayerToolStripMenuItem"
        Me.ConnectToSoundPlayerToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToSoundPlayerToolStripMenuItem.Text = "(Dis)Connect to Sound Player"
        '
        'SoundPlayerInteractionToolStripMenuItem
        '
        Me.SoundPlayerInteractionToolStripMenuItem.Name = "SoundPlayerInteractionToolStripMenuItem"
        Me.SoundPlayerInteractionToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.SoundPlayerInteractionToolStripMenuItem.Text = "Sound Player Interaction"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(308, 6)
        '
        'ConnectToButtonBoxToolStripMenuItem
        '
        Me.ConnectToButtonBoxToolStripMenuItem.Name = "ConnectToButtonBoxToolStripMenuItem"
        Me.ConnectToButtonBoxToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ConnectToButtonBoxToolStripMenuItem.Text = "(Dis)Connect to Button Box"
        '
        'ButtonBoxInteractionToolStripMenuItem
        '
        Me.ButtonBoxInteractionToolStripMenuItem.Name = "ButtonBoxInteractionToolStripMenuItem"
        Me.ButtonBoxInteractionToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.ButtonBoxInteractionToolStripMenuItem.Text = "ButtonBox Interaction"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(308, 6)
        '
        'SequencerToolStripMenuItem
        '
        Me.SequencerToolStripMenuItem.Enabled = false
        Me.SequencerToolStripMenuItem.Name = "SequencerToolStripMenuItem"
        Me.SequencerToolStripMenuItem.Size = New System.Drawing.Size(311, 26)
        Me.SequencerToolStripMenuItem.Text = "LabBook Sequencer"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateNewTurningFileToolStripMenuItem, Me.StartTurningSessionToolStripMenuItem, Me.IncludeTetPos, Me.IncludeFileNameToolStripMenuItem})
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(129, 21)
        Me.ToolStripDropDownButton2.Text = "Electrode-Turning"
        '
        'CreateNewTurningFileToolStripMenuItem
        '
        Me.CreateNewTurningFileToolStripMenuItem.Name = "CreateNewTurningFileToolStripMenuItem"
        Me.CreateNewTurningFileToolStripMenuItem.Size = New System.Drawing.Size(244, 24)
        Me.CreateNewTurningFileToolStripMenuItem.Text = "Create New Turning File ..."
        '
        'StartTurningSessionToolStripMenuItem
        '
        Me.StartTurningSessionToolStripMenuItem.Name = "StartTurningSessionToolStripMenuItem"
        Me.StartTurningSessionToolStripMenuItem.Size = New System.Drawing.Size(244, 24)
        Me.StartTurningSessionToolStripMenuItem.Text = "Open Turning File ..."
        '
        'IncludeTetPos
        '
        Me.IncludeTetPos.Name = "IncludeTetPos"
        Me.IncludeTetPos.Size = New System.Drawing.Size(244, 24)
        Me.IncludeTetPos.Text = "Include Electrode Positions"
        '
        'IncludeFileNameToolStripMenuItem
        '
        Me.IncludeFileNameToolStripMenuItem.Name = "IncludeFileNameToolStripMenuItem"
        Me.IncludeFileNameToolStripMenuItem.Size = New System.Drawing.Size(244, 24)
        Me.IncludeFileNameToolStripMenuItem.Text = "Include Turning File Name"
        '
        'Tools
        '
        Me.Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsIncludeClip, Me.ToolsLinkClip, Me.LinkAFile, Me.LastFormMenuItem, Me.CalculatorToolStripMenuItem, Me.TakeWebcamPicturesToolStripMenuItem, Me.AudioPlaybackrecordingToolStripMenuItem, Me.SetBackupLocation, Me.ToolStripSeparator19, Me.PreferencesToolStripMenuItem})
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(52, 21)
        Me.Tools.Text = "Tools"
        '
        'ToolsIncludeClip
        '
        Me.ToolsIncludeClip.Name = "ToolsIncludeClip"
        Me.ToolsIncludeClip.Size = New System.Drawing.Size(241, 24)
        Me.ToolsIncludeClip.Text = "Include Clipboard Image"
        '
        'ToolsLinkClip
        '
        Me.ToolsLinkClip.Name = "ToolsLinkClip"
        Me.ToolsLinkClip.Size = New System.Drawing.Size(241, 24)
        Me.ToolsLinkClip.Text = "Link Clipboard Image"
        '
        'LinkAFile
        '
        Me.LinkAFile.Name = "LinkAFile"
        Me.LinkAFile.Size = New System.Drawing.Size(241, 24)
        Me.LinkAFile.Text = "Link a File"
        '
        'LastFormMenuItem
        '
        Me.LastFormMenuItem.Name = "LastFormMenuItem"
        Me.LastFormMenuItem.ShortcutKeyDisplayString = "ALT+R"
        Me.LastFormMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R),System.Windows.Forms.Keys)
        Me.LastFormMenuItem.Size = New System.Drawing.Size(241, 24)
        Me.LastFormMenuItem.Text = "Refill Last Form"
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.Size = New System.Drawing.Size(241, 24)
        Me.CalculatorToolStripMenuItem.Text = "Calculator"
        '
        'TakeWebcamPicturesToolStripMenuItem
        '
        Me.TakeWebcamPicturesToolStripMenuItem.Name = "TakeWebcamPicturesToolStripMenuItem"
        Me.TakeWebcamPicturesToolStripMenuItem.Size = New System.Drawing.Size(241, 24)
        Me.TakeWebcamPicturesToolStripMenuItem.Text = "Use Webcam"
        '
        'AudioPlaybackrecordingToolStripMenuItem
        '
        Me.AudioPlaybackrecordingToolStripMenuItem.Name = "AudioPlaybackrecordingToolStripMenuItem"
        Me.AudioPlaybackrecordingToolStripMenuItem.Size = New System.Drawing.Size(241, 24)
        Me.AudioPlaybackrecordingToolStripMenuItem.Text = "Audio Playback/Recording"
        '
        'SetBackupLocation
        '
        Me.SetBackupLocation.Name = "SetBackupLocation"
        Me.SetBackupLocation.Size = New System.Drawing.Size(241, 24)
        Me.SetBackupLocation.Text = "Set Backup Location"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(238, 6)
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainConfigToolStripMenuItem, Me.ToolStripSeparator25, Me.NoteBookConfigToolStripMenuItem, Me.ButtonConfigToolStripMenuItem, Me.SoundConfigToolStripMenuItem, Me.AnnouncementToolStripMenuItem, Me.TemplateToolStripMenuItem, Me.DatabaseFormToolStripMenuItem})
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(241, 24)
        Me.PreferencesToolStripMenuItem.Text = "Preferences ..."
        '
        'MainConfigToolStripMenuItem
        '
        Me.MainConfigToolStripMenuItem.Name = "MainConfigToolStripMenuItem"
        Me.MainConfigToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.MainConfigToolStripMenuItem.Text = "Main LabBook Config"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(206, 6)
        '
        'NoteBookConfigToolStripMenuItem
        '
        Me.NoteBookConfigToolStripMenuItem.Name = "NoteBookConfigToolStripMenuItem"
        Me.NoteBookConfigToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.NoteBookConfigToolStripMenuItem.Text = "NoteBook Config"
        '
        'ButtonConfigToolStripMenuItem
        '
        Me.ButtonConfigToolStripMenuItem.Name = "ButtonConfigToolStripMenuItem"
        Me.ButtonConfigToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.ButtonConfigToolStripMenuItem.Text = "Button Config"
        '
        'SoundConfigToolStripMenuItem
        '
        Me.SoundConfigToolStripMenuItem.Name = "SoundConfigToolStripMenuItem"
        Me.SoundConfigToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.SoundConfigToolStripMenuItem.Text = "Sound Config"
        '
        'AnnouncementToolStripMenuItem
        '
        Me.AnnouncementToolStripMenuItem.Name = "AnnouncementToolStripMenuItem"
        Me.AnnouncementToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.AnnouncementToolStripMenuItem.Text = "Announcement"
        '
        'TemplateToolStripMenuItem
        '
        Me.TemplateToolStripMenuItem.Name = "TemplateToolStripMenuItem"
        Me.TemplateToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.TemplateToolStripMenuItem.Text = "Page Template"
        '
        'DatabaseFormToolStripMenuItem
        '
        Me.DatabaseFormToolStripMenuItem.Name = "DatabaseFormToolStripMenuItem"
        Me.DatabaseFormToolStripMenuItem.Size = New System.Drawing.Size(209, 24)
        Me.DatabaseFormToolStripMenuItem.Text = "Database Form"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualTutorialToolStripMenuItem, Me.AboutLabbookToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(46, 21)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ManualTutorialToolStripMenuItem
        '
        Me.ManualTutorialToolStripMenuItem.Name = "ManualTutorialToolStripMenuItem"
        Me.ManualTutorialToolStripMenuItem.Size = New System.Drawing.Size(178, 24)
        Me.ManualTutorialToolStripMenuItem.Text = "Manual -Tutorial"
        '
        'AboutLabbookToolStripMenuItem
        '
        Me.AboutLabbookToolStripMenuItem.Name = "AboutLabbookToolStripMenuItem"
        Me.AboutLabbookToolStripMenuItem.Size = New System.Drawing.Size(178, 24)
        Me.AboutLabbookToolStripMenuItem.Text = "About LabBook"
        '
        '_User_9
        '
        Me._User_9.AutoEllipsis = true
        Me._User_9.BackColor = System.Drawing.SystemColors.Control
        Me._User_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_9, CType(9,Short))
        Me._User_9.Location = New System.Drawing.Point(5, 369)
        Me._User_9.Name = "_User_9"
        Me._User_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_9.Size = New System.Drawing.Size(94, 33)
        Me._User_9.TabIndex = 30
        Me._User_9.Text = "User10"
        Me._User_9.UseVisualStyleBackColor = false
        '
        '_User_8
        '
        Me._User_8.AutoEllipsis = true
        Me._User_8.BackColor = System.Drawing.SystemColors.Control
        Me._User_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_8, CType(8,Short))
        Me._User_8.Location = New System.Drawing.Point(5, 329)
        Me._User_8.Name = "_User_8"
        Me._User_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_8.Size = New System.Drawing.Size(94, 33)
        Me._User_8.TabIndex = 29
        Me._User_8.Text = "User9"
        Me._User_8.UseVisualStyleBackColor = false
        '
        '_User_7
        '
        Me._User_7.AutoEllipsis = true
        Me._User_7.BackColor = System.Drawing.SystemColors.Control
        Me._User_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_7, CType(7,Short))
        Me._User_7.Location = New System.Drawing.Point(5, 289)
        Me._User_7.Name = "_User_7"
        Me._User_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_7.Size = New System.Drawing.Size(94, 33)
        Me._User_7.TabIndex = 28
        Me._User_7.Text = "User8"
        Me._User_7.UseVisualStyleBackColor = false
        '
        'SaveTimer
        '
        Me.SaveTimer.Enabled = true
        Me.SaveTimer.Interval = 1
        '
        'ExternalTimer
        '
        Me.ExternalTimer.Enabled = true
        Me.ExternalTimer.Interval = 2
        '
        '_User_6
        '
        Me._User_6.AutoEllipsis = true
        Me._User_6.BackColor = System.Drawing.SystemColors.Control
        Me._User_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_6, CType(6,Short))
        Me._User_6.Location = New System.Drawing.Point(5, 249)
        Me._User_6.Name = "_User_6"
        Me._User_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_6.Size = New System.Drawing.Size(94, 33)
        Me._User_6.TabIndex = 18
        Me._User_6.Text = "User7"
        Me._User_6.UseVisualStyleBackColor = false
        '
        '_User_5
        '
        Me._User_5.AutoEllipsis = true
        Me._User_5.BackColor = System.Drawing.SystemColors.Control
        Me._User_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_5, CType(5,Short))
        Me._User_5.Location = New System.Drawing.Point(5, 209)
        Me._User_5.Name = "_User_5"
        Me._User_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_5.Size = New System.Drawing.Size(94, 33)
        Me._User_5.TabIndex = 17
        Me._User_5.Text = "User6"
        Me._User_5.UseVisualStyleBackColor = false
        '
        '_User_4
        '
        Me._User_4.AutoEllipsis = true
        Me._User_4.BackColor = System.Drawing.SystemColors.Control
        Me._User_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_4, CType(4,Short))
        Me._User_4.Location = New System.Drawing.Point(5, 169)
        Me._User_4.Name = "_User_4"
        Me._User_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_4.Size = New System.Drawing.Size(94, 33)
        Me._User_4.TabIndex = 16
        Me._User_4.Text = "User5"
        Me._User_4.UseVisualStyleBackColor = false
        '
        '_User_3
        '
        Me._User_3.AutoEllipsis = true
        Me._User_3.BackColor = System.Drawing.SystemColors.Control
        Me._User_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_3, CType(3,Short))
        Me._User_3.Location = New System.Drawing.Point(5, 129)
        Me._User_3.Name = "_User_3"
        Me._User_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_3.Size = New System.Drawing.Size(94, 33)
        Me._User_3.TabIndex = 15
        Me._User_3.Text = "User4"
        Me._User_3.UseVisualStyleBackColor = false
        '
        '_User_2
        '
        Me._User_2.AutoEllipsis = true
        Me._User_2.BackColor = System.Drawing.SystemColors.Control
        Me._User_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_2, CType(2,Short))
        Me._User_2.Location = New System.Drawing.Point(5, 89)
        Me._User_2.Name = "_User_2"
        Me._User_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_2.Size = New System.Drawing.Size(94, 33)
        Me._User_2.TabIndex = 14
        Me._User_2.Text = "User3"
        Me._User_2.UseVisualStyleBackColor = false
        '
        '_User_1
        '
        Me._User_1.AutoEllipsis = true
        Me._User_1.BackColor = System.Drawing.SystemColors.Control
        Me._User_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_1, CType(1,Short))
        Me._User_1.Location = New System.Drawing.Point(5, 49)
        Me._User_1.Name = "_User_1"
        Me._User_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_1.Size = New System.Drawing.Size(94, 33)
        Me._User_1.TabIndex = 13
        Me._User_1.Text = "User2"
        Me._User_1.UseVisualStyleBackColor = false
        '
        '_User_0
        '
        Me._User_0.AutoEllipsis = true
        Me._User_0.BackColor = System.Drawing.SystemColors.Control
        Me._User_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_0, CType(0,Short))
        Me._User_0.Location = New System.Drawing.Point(5, 9)
        Me._User_0.Name = "_User_0"
        Me._User_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_0.Size = New System.Drawing.Size(94, 33)
        Me._User_0.TabIndex = 12
        Me._User_0.Text = "User1"
        Me._User_0.UseVisualStyleBackColor = false
        '
        'NoteBookTimer
        '
        Me.NoteBookTimer.Enabled = true
        Me.NoteBookTimer.Interval = 1000
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(162, 706)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(60, 35)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Page"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(590, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Modified:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AllowDrop = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(174, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(61, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Created:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(781, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "#Links:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NbLinksLbl
        '
        Me.NbLinksLbl.BackColor = System.Drawing.SystemColors.Control
        Me.NbLinksLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.NbLinksLbl.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NbLinksLbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NbLinksLbl.Location = New System.Drawing.Point(829, 130)
        Me.NbLinksLbl.Name = "NbLinksLbl"
        Me.NbLinksLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NbLinksLbl.Size = New System.Drawing.Size(26, 20)
        Me.NbLinksLbl.TabIndex = 10
        Me.NbLinksLbl.Text = "0"
        Me.NbLinksLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.Title.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.Title.Font = New System.Drawing.Font("Segoe Script", 13.77391!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Title.Location = New System.Drawing.Point(120, 54)
        Me.Title.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(495, 47)
        Me.Title.TabIndex = 7
        Me.Title.Text = "Electronic LabBook"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Title.UseMnemonic = false
        '
        'MoDateLabel
        '
        Me.MoDateLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.MoDateLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.MoDateLabel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MoDateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MoDateLabel.Location = New System.Drawing.Point(651, 107)
        Me.MoDateLabel.Name = "MoDateLabel"
        Me.MoDateLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MoDateLabel.Size = New System.Drawing.Size(132, 17)
        Me.MoDateLabel.TabIndex = 6
        Me.MoDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CrDateLabel
        '
        Me.CrDateLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.CrDateLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrDateLabel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CrDateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CrDateLabel.Location = New System.Drawing.Point(235, 107)
        Me.CrDateLabel.Name = "CrDateLabel"
        Me.CrDateLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CrDateLabel.Size = New System.Drawing.Size(132, 17)
        Me.CrDateLabel.TabIndex = 5
        Me.CrDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RecNB
        '
        Me.RecNB.BackColor = System.Drawing.Color.DimGray
        Me.RecNB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RecNB.Cursor = System.Windows.Forms.Cursors.Default
        Me.RecNB.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RecNB.ForeColor = System.Drawing.Color.White
        Me.RecNB.Location = New System.Drawing.Point(822, 686)
        Me.RecNB.Name = "RecNB"
        Me.RecNB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecNB.Size = New System.Drawing.Size(33, 18)
        Me.RecNB.TabIndex = 4
        Me.RecNB.Text = "0"
        Me.RecNB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_User_10
        '
        Me._User_10.AutoEllipsis = true
        Me._User_10.BackColor = System.Drawing.SystemColors.Control
        Me._User_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_10, CType(10,Short))
        Me._User_10.Location = New System.Drawing.Point(5, 409)
        Me._User_10.Name = "_User_10"
        Me._User_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_10.Size = New System.Drawing.Size(94, 33)
        Me._User_10.TabIndex = 31
        Me._User_10.Text = "User11"
        Me._User_10.UseVisualStyleBackColor = false
        '
        '_User_11
        '
        Me._User_11.AutoEllipsis = true
        Me._User_11.BackColor = System.Drawing.SystemColors.Control
        Me._User_11.Cursor = System.Windows.Forms.Cursors.Hand
        Me._User_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me._User_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User.SetIndex(Me._User_11, CType(11,Short))
        Me._User_11.Location = New System.Drawing.Point(5, 449)
        Me._User_11.Name = "_User_11"
        Me._User_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._User_11.Size = New System.Drawing.Size(94, 33)
        Me._User_11.TabIndex = 32
        Me._User_11.Text = "User12"
        Me._User_11.UseVisualStyleBackColor = false
        '
        'ToolStripMain
        '
        Me.ToolStripMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.ToolStripMain.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripMain.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.ToolStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChooseNew, Me.ChooseOpen, Me.ChooseSave, Me.ToolStripSeparator1, Me.ChooseNormalFont, Me.ChooseFont, Me.TextSizeUp, Me.FontSizeLbl, Me.TextSizeMinus, Me.ChooseColor, Me.ToolStripSeparator4, Me.ChooseBold, Me.ChooseItalic, Me.ChooseUnderline, Me.ToolStripSeparator2, Me.AllignLeft, Me.tbrCenter, Me.AlignRight, Me.ToolStripSeparator3, Me.Bullets, Me.SpacingToolMenu, Me.ToolStripSeparator12, Me.ZoomIn, Me.ZoomOut, Me.ToolStripSeparator9, Me.Caldr, Me.ToolStripSeparator14, Me.ToolStripSpellCheck, Me.MistakeStyle})
        Me.ToolStripMain.Location = New System.Drawing.Point(0, 25)
        Me.ToolStripMain.Name = "ToolStripMain"
        Me.ToolStripMain.Size = New System.Drawing.Size(861, 26)
        Me.ToolStripMain.TabIndex = 51
        Me.ToolStripMain.Text = "ToolStrip1"
        '
        'ChooseNew
        '
        Me.ChooseNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseNew.Image = CType(resources.GetObject("ChooseNew.Image"),System.Drawing.Image)
        Me.ChooseNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseNew.Name = "ChooseNew"
        Me.ChooseNew.Size = New System.Drawing.Size(25, 23)
        Me.ChooseNew.Text = "New"
        '
        'ChooseOpen
        '
        Me.ChooseOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseOpen.Image = CType(resources.GetObject("ChooseOpen.Image"),System.Drawing.Image)
        Me.ChooseOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseOpen.Name = "ChooseOpen"
        Me.ChooseOpen.Size = New System.Drawing.Size(25, 23)
        Me.ChooseOpen.Text = "Open"
        '
        'ChooseSave
        '
        Me.ChooseSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseSave.Image = CType(resources.GetObject("ChooseSave.Image"),System.Drawing.Image)
        Me.ChooseSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseSave.Name = "ChooseSave"
        Me.ChooseSave.Size = New System.Drawing.Size(25, 23)
        Me.ChooseSave.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'ChooseNormalFont
        '
        Me.ChooseNormalFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ChooseNormalFont.Image = CType(resources.GetObject("ChooseNormalFont.Image"),System.Drawing.Image)
        Me.ChooseNormalFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseNormalFont.Name = "ChooseNormalFont"
        Me.ChooseNormalFont.Size = New System.Drawing.Size(25, 23)
        Me.ChooseNormalFont.Text = "N"
        Me.ChooseNormalFont.ToolTipText = "Normal Font"
        '
        'ChooseFont
        '
        Me.ChooseFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseFont.Image = CType(resources.GetObject("ChooseFont.Image"),System.Drawing.Image)
        Me.ChooseFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseFont.Name = "ChooseFont"
        Me.ChooseFont.Size = New System.Drawing.Size(25, 23)
        Me.ChooseFont.Text = "Font"
        '
        'TextSizeUp
        '
        Me.TextSizeUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TextSizeUp.Image = CType(resources.GetObject("TextSizeUp.Image"),System.Drawing.Image)
        Me.TextSizeUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TextSizeUp.Name = "TextSizeUp"
        Me.TextSizeUp.Size = New System.Drawing.Size(25, 23)
        Me.TextSizeUp.Text = "Increase font size"
        '
        'FontSizeLbl
        '
        Me.FontSizeLbl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FontSizeLbl.Name = "FontSizeLbl"
        Me.FontSizeLbl.Size = New System.Drawing.Size(24, 23)
        Me.FontSizeLbl.Text = "12"
        '
        'TextSizeMinus
        '
        Me.TextSizeMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TextSizeMinus.Image = CType(resources.GetObject("TextSizeMinus.Image"),System.Drawing.Image)
        Me.TextSizeMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TextSizeMinus.Name = "TextSizeMinus"
        Me.TextSizeMinus.Size = New System.Drawing.Size(25, 23)
        Me.TextSizeMinus.Text = "Decrease font size"
        '
        'ChooseColor
        '
        Me.ChooseColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseColor.Image = CType(resources.GetObject("ChooseColor.Image"),System.Drawing.Image)
        Me.ChooseColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseColor.Name = "ChooseColor"
        Me.ChooseColor.Size = New System.Drawing.Size(25, 23)
        Me.ChooseColor.Text = "Change font color"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 26)
        '
        'ChooseBold
        '
        Me.ChooseBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseBold.Image = CType(resources.GetObject("ChooseBold.Image"),System.Drawing.Image)
        Me.ChooseBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseBold.Name = "ChooseBold"
        Me.ChooseBold.Size = New System.Drawing.Size(25, 23)
        Me.ChooseBold.Text = "Bold"
        '
        'ChooseItalic
        '
        Me.ChooseItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseItalic.Image = CType(resources.GetObject("ChooseItalic.Image"),System.Drawing.Image)
        Me.ChooseItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseItalic.Name = "ChooseItalic"
        Me.ChooseItalic.Size = New System.Drawing.Size(25, 23)
        Me.ChooseItalic.Text = "Italic"
        '
        'ChooseUnderline
        '
        Me.ChooseUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ChooseUnderline.Image = CType(resources.GetObject("ChooseUnderline.Image"),System.Drawing.Image)
        Me.ChooseUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ChooseUnderline.Name = "ChooseUnderline"
        Me.ChooseUnderline.Size = New System.Drawing.Size(25, 23)
        Me.ChooseUnderline.Text = "Underline"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'AllignLeft
        '
        Me.AllignLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AllignLeft.Image = CType(resources.GetObject("AllignLeft.Image"),System.Drawing.Image)
        Me.AllignLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AllignLeft.Name = "AllignLeft"
        Me.AllignLeft.Size = New System.Drawing.Size(25, 23)
        Me.AllignLeft.Text = "Left"
        '
        'tbrCenter
        '
        Me.tbrCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCenter.Image = CType(resources.GetObject("tbrCenter.Image"),System.Drawing.Image)
        Me.tbrCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCenter.Name = "tbrCenter"
        Me.tbrCenter.Size = New System.Drawing.Size(25, 23)
        Me.tbrCenter.Text = "Center"
        '
        'AlignRight
        '
        Me.AlignRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AlignRight.Image = CType(resources.GetObject("AlignRight.Image"),System.Drawing.Image)
        Me.AlignRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlignRight.Name = "AlignRight"
        Me.AlignRight.Size = New System.Drawing.Size(25, 23)
        Me.AlignRight.Text = "Right"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 26)
        '
        'Bullets
        '
        Me.Bullets.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Bullets.Image = CType(resources.GetObject("Bullets.Image"),System.Drawing.Image)
        Me.Bullets.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Bullets.Name = "Bullets"
        Me.Bullets.Size = New System.Drawing.Size(25, 23)
        Me.Bullets.Text = "bullets (CTRL-SHIFT-L)"
        '
        'SpacingToolMenu
        '
        Me.SpacingToolMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SpacingToolMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SpacingToolMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleSpaceToolStripMenuItem, Me.onepointfiveSpaceToolStripMenuItem, Me.DoubleSpaceToolStripMenuItem})
        Me.SpacingToolMenu.Image = My.Resources.Resources.linespacing
        Me.SpacingToolMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SpacingToolMenu.Name = "SpacingToolMenu"
        Me.SpacingToolMenu.Size = New System.Drawing.Size(33, 23)
        Me.SpacingToolMenu.Text = "Spacing"
        Me.SpacingToolMenu.ToolTipText = "Line Spacing"
        '
        'SingleSpaceToolStripMenuItem
        '
        Me.SingleSpaceToolStripMenuItem.Name = "SingleSpaceToolStripMenuItem"
        Me.SingleSpaceToolStripMenuItem.Size = New System.Drawing.Size(164, 24)
        Me.SingleSpaceToolStripMenuItem.Text = "Single space"
        '
        'onepointfiveSpaceToolStripMenuItem
        '
        Me.onepointfiveSpaceToolStripMenuItem.Name = "onepointfiveSpaceToolStripMenuItem"
        Me.onepointfiveSpaceToolStripMenuItem.Size = New System.Drawing.Size(164, 24)
        Me.onepointfiveSpaceToolStripMenuItem.Text = "1.5 space"
        '
        'DoubleSpaceToolStripMenuItem
        '
        Me.DoubleSpaceToolStripMenuItem.Name = "DoubleSpaceToolStripMenuItem"
        Me.DoubleSpaceToolStripMenuItem.Size = New System.Drawing.Size(164, 24)
        Me.DoubleSpaceToolStripMenuItem.Text = "Double space"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 26)
        '
        'ZoomIn
        '
        Me.ZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomIn.Image = CType(resources.GetObject("ZoomIn.Image"),System.Drawing.Image)
        Me.ZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoomIn.Name = "ZoomIn"
        Me.ZoomIn.Size = New System.Drawing.Size(25, 23)
        Me.ZoomIn.Text = "Zoom In"
        '
        'ZoomOut
        '
        Me.ZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomOut.Image = CType(resources.GetObject("ZoomOut.Image"),System.Drawing.Image)
        Me.ZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoomOut.Name = "ZoomOut"
        Me.ZoomOut.Size = New System.Drawing.Size(25, 23)
        Me.ZoomOut.Text = "Zoom Out"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 26)
        '
        'Caldr
        '
        Me.Caldr.AutoToolTip = true
        Me.Caldr.Image = CType(resources.GetObject("Caldr.Image"),System.Drawing.Image)
        Me.Caldr.Name = "Caldr"
        Me.Caldr.Size = New System.Drawing.Size(45, 23)
        Me.Caldr.Text = "Cal"
        Me.Caldr.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Caldr.ToolTipText = "Calendar"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 26)
        '
        'ToolStripSpellCheck
        '
        Me.ToolStripSpellCheck.Name = "ToolStripSpellCheck"
        Me.ToolStripSpellCheck.Size = New System.Drawing.Size(73, 23)
        Me.ToolStripSpellCheck.Text = "SpellCheck"
        '
        'MistakeStyle
        '
        Me.MistakeStyle.AutoSize = false
        Me.MistakeStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MistakeStyle.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MistakeStyle.Items.AddRange(New Object() {"Default", "Boxed In", "Opera", "Draft Plan"})
        Me.MistakeStyle.Name = "MistakeStyle"
        Me.MistakeStyle.Size = New System.Drawing.Size(100, 24)
        '
        'NoteContextMenu
        '
        Me.NoteContextMenu.BackColor = System.Drawing.SystemColors.ControlLight
        Me.NoteContextMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.NoteContextMenu.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.NoteContextMenu.Name = "NoteContextMenu"
        Me.NoteContextMenu.ShowImageMargin = false
        Me.NoteContextMenu.Size = New System.Drawing.Size(36, 4)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFile"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.OverwritePrompt = false
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me._User_11)
        Me.Panel1.Controls.Add(Me._User_10)
        Me.Panel1.Controls.Add(Me._User_9)
        Me.Panel1.Controls.Add(Me._User_8)
        Me.Panel1.Controls.Add(Me._User_7)
        Me.Panel1.Controls.Add(Me._User_6)
        Me.Panel1.Controls.Add(Me._User_5)
        Me.Panel1.Controls.Add(Me._User_4)
        Me.Panel1.Controls.Add(Me._User_3)
        Me.Panel1.Controls.Add(Me._User_2)
        Me.Panel1.Controls.Add(Me._User_1)
        Me.Panel1.Controls.Add(Me._User_0)
        Me.Panel1.Location = New System.Drawing.Point(7, 154)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(105, 495)
        Me.Panel1.TabIndex = 52
        '
        'Calendar
        '
        Me.Calendar.BackColor = System.Drawing.Color.Azure
        Me.Calendar.CalendarDimensions = New System.Drawing.Size(1, 2)
        Me.Calendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Calendar.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.Calendar.Font = New System.Drawing.Font("Arial", 10.01739!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Calendar.Location = New System.Drawing.Point(565, 157)
        Me.Calendar.MaximumSize = New System.Drawing.Size(1000, 1000)
        Me.Calendar.MaxSelectionCount = 1
        Me.Calendar.MinimumSize = New System.Drawing.Size(100, 100)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.ScrollChange = 1
        Me.Calendar.TabIndex = 53
        Me.Calendar.Visible = false
        '
        'TiTleBox
        '
        Me.TiTleBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(180,Byte),Integer))
        Me.TiTleBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TiTleBox.DetectUrls = false
        Me.TiTleBox.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TiTleBox.Location = New System.Drawing.Point(166, 125)
        Me.TiTleBox.Margin = New System.Windows.Forms.Padding(1)
        Me.TiTleBox.Multiline = false
        Me.TiTleBox.Name = "TiTleBox"
        Me.TiTleBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.TiTleBox.Size = New System.Drawing.Size(618, 25)
        Me.TiTleBox.TabIndex = 54
        Me.TiTleBox.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(124, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "Title:"
        '
        'PrintDialog
        '
        Me.PrintDialog.Document = Me.PrintDocument
        Me.PrintDialog.UseEXDialog = true
        '
        'PrintDocument
        '
        Me.PrintDocument.DocumentName = "LabBookPage"
        '
        'PrintPreviewDialog
        '
        Me.PrintPreviewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        Me.PrintPreviewDialog.Enabled = true
        Me.PrintPreviewDialog.Icon = CType(resources.GetObject("PrintPreviewDialog.Icon"),System.Drawing.Icon)
        Me.PrintPreviewDialog.Name = "PrintPreviewDialog"
        Me.PrintPreviewDialog.Visible = false
        '
        'PageSetupDialog
        '
        Me.PageSetupDialog.Document = Me.PrintDocument
        '
        'DynSpellCheck
        '
        Me.DynSpellCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.DynSpellCheck.Font = New System.Drawing.Font("Tahoma", 8.139131!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.DynSpellCheck.Location = New System.Drawing.Point(712, 29)
        Me.DynSpellCheck.Name = "DynSpellCheck"
        Me.DynSpellCheck.Size = New System.Drawing.Size(129, 22)
        Me.DynSpellCheck.TabIndex = 57
        Me.DynSpellCheck.Text = "AutoSpellCheck"
        Me.DynSpellCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DynSpellCheck.UseVisualStyleBackColor = false
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ProgressBar.Location = New System.Drawing.Point(371, 104)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(216, 20)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar.TabIndex = 61
        '
        'SessionNote
        '
        Me.SessionNote.AcceptsTab = true
        Me.SessionNote.AutoWordSelection = true
        Me.SessionNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(210,Byte),Integer))
        Me.SessionNote.BulletIndent = 4
        Me.SessionNote.ContextMenuStrip = Me.NoteContextMenu
        Me.SessionNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SessionNote.EnableAutoDragDrop = true
        Me.SessionNote.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SessionNote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SessionNote.Location = New System.Drawing.Point(120, 150)
        Me.SessionNote.MaxLength = 0
        Me.SessionNote.Name = "SessionNote"
        Me.SessionNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SessionNote.Size = New System.Drawing.Size(735, 554)
        Me.SessionNote.TabIndex = 0
        Me.SessionNote.Text = "Notes"&Global.Microsoft.VisualBasic.ChrW(10)&"more notes"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 16)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Connections"
        '
        'Version
        '
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Cursor = System.Windows.Forms.Cursors.Default
        Me.Version.Font = New System.Drawing.Font("Arial Narrow", 8.139131!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Version.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Version.Location = New System.Drawing.Point(358, 715)
        Me.Version.Margin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(62, 28)
        Me.Version.TabIndex = 64
        Me.Version.Text = "V. 2.63"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Version.UseMnemonic = false
        '
        'RecordingSession
        '
        Me.AllowDrop = true
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(225,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(861, 742)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ExternalConnect)
        Me.Controls.Add(Me.MainAutoSave)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.OpaqBtn)
        Me.Controls.Add(Me.RecNB)
        Me.Controls.Add(Me.TiTleBox)
        Me.Controls.Add(Me.LCounters)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Calendar)
        Me.Controls.Add(Me.DynSpellCheck)
        Me.Controls.Add(Me.ToolStripMain)
        Me.Controls.Add(Me.DoClipLink)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SessionNote)
        Me.Controls.Add(Me.LTimers)
        Me.Controls.Add(Me.MoDateLabel)
        Me.Controls.Add(Me.CrDateLabel)
        Me.Controls.Add(Me.ViewCurLinks)
        Me.Controls.Add(Me.ViewNext)
        Me.Controls.Add(Me.ViewPrevious)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TimeStampLbl)
        Me.Controls.Add(Me.NbLinksLbl)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.TimeLabel)
        Me.Controls.Add(Me.MainMenu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 57)
        Me.MaximizeBox = false
        Me.Name = "RecordingSession"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "LabBook"
        Me.MainMenu.ResumeLayout(false)
        Me.MainMenu.PerformLayout
        CType(Me.User,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStripMain.ResumeLayout(false)
        Me.ToolStripMain.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
