<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TurnInputData
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSaveAS As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents AutoSaveTimer As System.Windows.Forms.Timer
	Public WithEvents TetHistCmd As System.Windows.Forms.Button
	Public WithEvents txtPrevNotes As System.Windows.Forms.TextBox
    Public WithEvents txtPrevDate As System.Windows.Forms.TextBox
    Public WithEvents txtNewDate As System.Windows.Forms.TextBox
    Public WithEvents frTabs As System.Windows.Forms.GroupBox
    Public WithEvents cmdStoreEvent As System.Windows.Forms.Button
    Public WithEvents cmdUp As System.Windows.Forms.Button
    Public WithEvents cmdDn As System.Windows.Forms.Button
    Public WithEvents txtTetNum As System.Windows.Forms.TextBox
    Public WithEvents txtNewDepth As System.Windows.Forms.TextBox
    Public WithEvents txtPrevDepth As System.Windows.Forms.TextBox
    Public WithEvents txtNewDirection As System.Windows.Forms.TextBox
    Public WithEvents txtPrevDirection As System.Windows.Forms.TextBox
    Public WithEvents txtNewTurns As System.Windows.Forms.TextBox
    Public WithEvents txtPrevTurns As System.Windows.Forms.TextBox
    Public WithEvents txtNewNotes As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TurnInputData))
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.TetHistCmd = New System.Windows.Forms.Button
        Me.txtTetNum = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSaveAS = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoSaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.txtPrevNotes = New System.Windows.Forms.TextBox
        Me.txtPrevDate = New System.Windows.Forms.TextBox
        Me.txtNewDate = New System.Windows.Forms.TextBox
        Me.frTabs = New System.Windows.Forms.GroupBox
        Me.cmdStoreEvent = New System.Windows.Forms.Button
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDn = New System.Windows.Forms.Button
        Me.txtNewDepth = New System.Windows.Forms.TextBox
        Me.txtPrevDepth = New System.Windows.Forms.TextBox
        Me.txtNewDirection = New System.Windows.Forms.TextBox
        Me.txtPrevDirection = New System.Windows.Forms.TextBox
        Me.txtNewTurns = New System.Windows.Forms.TextBox
        Me.txtPrevTurns = New System.Windows.Forms.TextBox
        Me.txtNewNotes = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPrevQuality = New System.Windows.Forms.Label
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog3 = New System.Windows.Forms.SaveFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.AutoSave = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton1.Size = New System.Drawing.Size(141, 21)
        Me.RadioButton1.TabIndex = 51
        Me.RadioButton1.Text = "Lots of good cells"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Very good SNR and  many cells. High priority cutting.")
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(3, 116)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton7.Size = New System.Drawing.Size(107, 21)
        Me.RadioButton7.TabIndex = 57
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Distant cells"
        Me.ToolTip1.SetToolTip(Me.RadioButton7, "Can hear cells, but cannot see their waveforms (or the reverse). Poor SNR.")
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(3, 167)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton6.Size = New System.Drawing.Size(82, 21)
        Me.RadioButton6.TabIndex = 56
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Not sure"
        Me.ToolTip1.SetToolTip(Me.RadioButton6, "Well...Not Sure!")
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(3, 143)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton5.Size = New System.Drawing.Size(126, 21)
        Me.RadioButton5.TabIndex = 55
        Me.RadioButton5.Text = "Quiet (no cells)"
        Me.ToolTip1.SetToolTip(Me.RadioButton5, "Good signal, but no cells.")
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(2, 91)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton4.Size = New System.Drawing.Size(139, 21)
        Me.RadioButton4.TabIndex = 54
        Me.RadioButton4.Text = "Background cells"
        Me.ToolTip1.SetToolTip(Me.RadioButton4, "Can see and hear small (SNR<=1) cells. Not expected to give good cutting.")
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(3, 67)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton3.Size = New System.Drawing.Size(100, 21)
        Me.RadioButton3.TabIndex = 53
        Me.RadioButton3.Text = "Some cells"
        Me.ToolTip1.SetToolTip(Me.RadioButton3, "Can see and hear (SNR>1) some cells, worth cutting.")
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(3, 43)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.RadioButton2.Size = New System.Drawing.Size(95, 21)
        Me.RadioButton2.TabIndex = 52
        Me.RadioButton2.Text = "Many cells"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Good SNR, multiple cells.")
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'TetHistCmd
        '
        Me.TetHistCmd.AutoSize = True
        Me.TetHistCmd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TetHistCmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.TetHistCmd.Font = New System.Drawing.Font("Arial", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TetHistCmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TetHistCmd.Location = New System.Drawing.Point(12, 298)
        Me.TetHistCmd.Name = "TetHistCmd"
        Me.TetHistCmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TetHistCmd.Size = New System.Drawing.Size(176, 39)
        Me.TetHistCmd.TabIndex = 46
        Me.TetHistCmd.Text = "Display Turning History"
        Me.ToolTip1.SetToolTip(Me.TetHistCmd, "Graphical representation of tetrode turning.")
        Me.TetHistCmd.UseVisualStyleBackColor = False
        '
        'txtTetNum
        '
        Me.txtTetNum.AcceptsReturn = True
        Me.txtTetNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTetNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTetNum.Font = New System.Drawing.Font("Arial", 8.139131!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTetNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTetNum.Location = New System.Drawing.Point(249, 3)
        Me.txtTetNum.MaxLength = 0
        Me.txtTetNum.Name = "txtTetNum"
        Me.txtTetNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTetNum.Size = New System.Drawing.Size(36, 22)
        Me.txtTetNum.TabIndex = 22
        Me.txtTetNum.Text = "1"
        Me.txtTetNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTetNum, "Currently selected tetrode.")
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.RadioButton7)
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(141, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 190)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quality"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "Assess the quality of the electrode")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(6, 1, 0, 1)
        Me.MainMenu1.Size = New System.Drawing.Size(532, 26)
        Me.MainMenu1.TabIndex = 50
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSaveAS, Me.SaveSummaryToolStripMenuItem, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(44, 24)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNew.Size = New System.Drawing.Size(213, 24)
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(213, 24)
        Me.mnuFileOpen.Text = "&Open"
        '
        'mnuFileSaveAS
        '
        Me.mnuFileSaveAS.Name = "mnuFileSaveAS"
        Me.mnuFileSaveAS.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuFileSaveAS.Size = New System.Drawing.Size(213, 24)
        Me.mnuFileSaveAS.Text = "&Save As..."
        '
        'SaveSummaryToolStripMenuItem
        '
        Me.SaveSummaryToolStripMenuItem.Name = "SaveSummaryToolStripMenuItem"
        Me.SaveSummaryToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.SaveSummaryToolStripMenuItem.Text = "Save Daily Summary"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(213, 24)
        Me.mnuFileExit.Text = "&Exit"
        '
        'AutoSaveTimer
        '
        Me.AutoSaveTimer.Interval = 1
        '
        'txtPrevNotes
        '
        Me.txtPrevNotes.AcceptsReturn = True
        Me.txtPrevNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrevNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevNotes.Location = New System.Drawing.Point(73, 106)
        Me.txtPrevNotes.MaxLength = 0
        Me.txtPrevNotes.Multiline = True
        Me.txtPrevNotes.Name = "txtPrevNotes"
        Me.txtPrevNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrevNotes.Size = New System.Drawing.Size(128, 57)
        Me.txtPrevNotes.TabIndex = 45
        '
        'txtPrevDate
        '
        Me.txtPrevDate.AcceptsReturn = True
        Me.txtPrevDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrevDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevDate.Location = New System.Drawing.Point(73, 172)
        Me.txtPrevDate.MaxLength = 0
        Me.txtPrevDate.Name = "txtPrevDate"
        Me.txtPrevDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrevDate.Size = New System.Drawing.Size(128, 22)
        Me.txtPrevDate.TabIndex = 44
        '
        'txtNewDate
        '
        Me.txtNewDate.AcceptsReturn = True
        Me.txtNewDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewDate.Location = New System.Drawing.Point(6, 172)
        Me.txtNewDate.MaxLength = 0
        Me.txtNewDate.Name = "txtNewDate"
        Me.txtNewDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewDate.Size = New System.Drawing.Size(128, 22)
        Me.txtNewDate.TabIndex = 42
        '
        'frTabs
        '
        Me.frTabs.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.frTabs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTabs.ForeColor = System.Drawing.Color.Yellow
        Me.frTabs.Location = New System.Drawing.Point(12, 347)
        Me.frTabs.Name = "frTabs"
        Me.frTabs.Padding = New System.Windows.Forms.Padding(0)
        Me.frTabs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frTabs.Size = New System.Drawing.Size(505, 81)
        Me.frTabs.TabIndex = 27
        Me.frTabs.TabStop = False
        Me.frTabs.Text = "Electrodes"
        '
        'cmdStoreEvent
        '
        Me.cmdStoreEvent.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdStoreEvent.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStoreEvent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStoreEvent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStoreEvent.Location = New System.Drawing.Point(296, 298)
        Me.cmdStoreEvent.Name = "cmdStoreEvent"
        Me.cmdStoreEvent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStoreEvent.Size = New System.Drawing.Size(155, 30)
        Me.cmdStoreEvent.TabIndex = 26
        Me.cmdStoreEvent.Text = "Store This Event"
        Me.cmdStoreEvent.UseVisualStyleBackColor = False
        '
        'cmdUp
        '
        Me.cmdUp.AutoSize = True
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Location = New System.Drawing.Point(97, 14)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUp.Size = New System.Drawing.Size(38, 29)
        Me.cmdUp.TabIndex = 25
        Me.cmdUp.Text = "Up"
        Me.cmdUp.UseVisualStyleBackColor = False
        '
        'cmdDn
        '
        Me.cmdDn.AutoSize = True
        Me.cmdDn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDn.Location = New System.Drawing.Point(97, 54)
        Me.cmdDn.Name = "cmdDn"
        Me.cmdDn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDn.Size = New System.Drawing.Size(38, 31)
        Me.cmdDn.TabIndex = 24
        Me.cmdDn.Text = "Dn"
        Me.cmdDn.UseVisualStyleBackColor = False
        '
        'txtNewDepth
        '
        Me.txtNewDepth.AcceptsReturn = True
        Me.txtNewDepth.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewDepth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewDepth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewDepth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewDepth.Location = New System.Drawing.Point(6, 67)
        Me.txtNewDepth.MaxLength = 0
        Me.txtNewDepth.Name = "txtNewDepth"
        Me.txtNewDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewDepth.Size = New System.Drawing.Size(49, 22)
        Me.txtNewDepth.TabIndex = 6
        Me.txtNewDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevDepth
        '
        Me.txtPrevDepth.AcceptsReturn = True
        Me.txtPrevDepth.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevDepth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrevDepth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevDepth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevDepth.Location = New System.Drawing.Point(84, 67)
        Me.txtPrevDepth.MaxLength = 0
        Me.txtPrevDepth.Name = "txtPrevDepth"
        Me.txtPrevDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrevDepth.Size = New System.Drawing.Size(49, 22)
        Me.txtPrevDepth.TabIndex = 5
        Me.txtPrevDepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNewDirection
        '
        Me.txtNewDirection.AcceptsReturn = True
        Me.txtNewDirection.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewDirection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewDirection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewDirection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewDirection.Location = New System.Drawing.Point(6, 38)
        Me.txtNewDirection.MaxLength = 0
        Me.txtNewDirection.Name = "txtNewDirection"
        Me.txtNewDirection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewDirection.Size = New System.Drawing.Size(49, 22)
        Me.txtNewDirection.TabIndex = 4
        Me.txtNewDirection.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevDirection
        '
        Me.txtPrevDirection.AcceptsReturn = True
        Me.txtPrevDirection.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevDirection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrevDirection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevDirection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevDirection.Location = New System.Drawing.Point(84, 38)
        Me.txtPrevDirection.MaxLength = 0
        Me.txtPrevDirection.Name = "txtPrevDirection"
        Me.txtPrevDirection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrevDirection.Size = New System.Drawing.Size(49, 22)
        Me.txtPrevDirection.TabIndex = 3
        Me.txtPrevDirection.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNewTurns
        '
        Me.txtNewTurns.AcceptsReturn = True
        Me.txtNewTurns.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewTurns.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewTurns.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewTurns.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewTurns.Location = New System.Drawing.Point(6, 8)
        Me.txtNewTurns.MaxLength = 0
        Me.txtNewTurns.Name = "txtNewTurns"
        Me.txtNewTurns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewTurns.Size = New System.Drawing.Size(49, 22)
        Me.txtNewTurns.TabIndex = 2
        Me.txtNewTurns.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPrevTurns
        '
        Me.txtPrevTurns.AcceptsReturn = True
        Me.txtPrevTurns.BackColor = System.Drawing.SystemColors.Window
        Me.txtPrevTurns.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPrevTurns.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrevTurns.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPrevTurns.Location = New System.Drawing.Point(84, 8)
        Me.txtPrevTurns.MaxLength = 0
        Me.txtPrevTurns.Name = "txtPrevTurns"
        Me.txtPrevTurns.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrevTurns.Size = New System.Drawing.Size(49, 22)
        Me.txtPrevTurns.TabIndex = 1
        Me.txtPrevTurns.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNewNotes
        '
        Me.txtNewNotes.AcceptsReturn = True
        Me.txtNewNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewNotes.Location = New System.Drawing.Point(6, 106)
        Me.txtNewNotes.MaxLength = 0
        Me.txtNewNotes.Multiline = True
        Me.txtNewNotes.Name = "txtNewNotes"
        Me.txtNewNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewNotes.Size = New System.Drawing.Size(128, 57)
        Me.txtNewNotes.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(96, 17)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Current State"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(234, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(244, 20)
        Me.Label14.TabIndex = 47
        Me.Label14.Text = "Enter New Turning Event"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(3, 175)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(67, 16)
        Me.lblDate.TabIndex = 43
        Me.lblDate.Text = "Date/Time"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(53, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(30, 30)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "m"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.765218!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(48, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(33, 22)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "/8"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.765218!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(128, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(33, 22)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "/8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(14, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 25)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Notes"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Total Depth"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(20, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Direction"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(69, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Last Turns"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(4, 205)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 18)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Quality:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPrevQuality
        '
        Me.txtPrevQuality.AutoSize = True
        Me.txtPrevQuality.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPrevQuality.Location = New System.Drawing.Point(59, 207)
        Me.txtPrevQuality.Name = "txtPrevQuality"
        Me.txtPrevQuality.Size = New System.Drawing.Size(16, 16)
        Me.txtPrevQuality.TabIndex = 56
        Me.txtPrevQuality.Text = "--"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtPrevQuality)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtPrevNotes)
        Me.Panel1.Controls.Add(Me.txtPrevDate)
        Me.Panel1.Controls.Add(Me.txtPrevDepth)
        Me.Panel1.Controls.Add(Me.txtPrevDirection)
        Me.Panel1.Controls.Add(Me.txtPrevTurns)
        Me.Panel1.Controls.Add(Me.lblDate)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(12, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 230)
        Me.Panel1.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(145, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(30, 18)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "m"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(131, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(30, 30)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "m"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.txtNewDate)
        Me.Panel2.Controls.Add(Me.cmdUp)
        Me.Panel2.Controls.Add(Me.cmdDn)
        Me.Panel2.Controls.Add(Me.txtTetNum)
        Me.Panel2.Controls.Add(Me.txtNewDepth)
        Me.Panel2.Controls.Add(Me.txtNewDirection)
        Me.Panel2.Controls.Add(Me.txtNewTurns)
        Me.Panel2.Controls.Add(Me.txtNewNotes)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(236, 57)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(291, 230)
        Me.Panel2.TabIndex = 58
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(66, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(30, 18)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "m"
        '
        'AutoSave
        '
        Me.AutoSave.AutoSize = True
        Me.AutoSave.Location = New System.Drawing.Point(510, 29)
        Me.AutoSave.Name = "AutoSave"
        Me.AutoSave.Size = New System.Drawing.Size(17, 16)
        Me.AutoSave.TabIndex = 59
        Me.AutoSave.Text = "S"
        '
        'TurnInputData
        '
        Me.AcceptButton = Me.cmdStoreEvent
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(532, 439)
        Me.Controls.Add(Me.AutoSave)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TetHistCmd)
        Me.Controls.Add(Me.frTabs)
        Me.Controls.Add(Me.cmdStoreEvent)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Label14)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(67, 106)
        Me.MaximizeBox = False
        Me.Name = "TurnInputData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TurnInputData: .... no file"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtPrevQuality As System.Windows.Forms.Label
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog3 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog3 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AutoSave As System.Windows.Forms.Label
#End Region
End Class
