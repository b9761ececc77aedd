<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LabTimers
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents _StartLabTimer_2 As System.Windows.Forms.Button
	Public WithEvents _SRLabTimer_2 As System.Windows.Forms.Button
	Public WithEvents _LabTimerComment_2 As System.Windows.Forms.TextBox
	Public WithEvents _LabTimer_2 As System.Windows.Forms.Timer
	Public WithEvents _LabTimerRec_2 As System.Windows.Forms.Button
	Public WithEvents _LabTimerRec_1 As System.Windows.Forms.Button
	Public WithEvents _LabTimerRec_0 As System.Windows.Forms.Button
	Public WithEvents _LabTimer_1 As System.Windows.Forms.Timer
	Public WithEvents _LabTimer_0 As System.Windows.Forms.Timer
	Public WithEvents _LabTimerComment_1 As System.Windows.Forms.TextBox
	Public WithEvents _SRLabTimer_1 As System.Windows.Forms.Button
	Public WithEvents _StartLabTimer_1 As System.Windows.Forms.Button
	Public WithEvents _LabTimerComment_0 As System.Windows.Forms.TextBox
	Public WithEvents _SRLabTimer_0 As System.Windows.Forms.Button
	Public WithEvents _StartLabTimer_0 As System.Windows.Forms.Button
	Public WithEvents _LabTimerLbl_2 As System.Windows.Forms.Label
	Public WithEvents _LabTimerLbl_1 As System.Windows.Forms.Label
	Public WithEvents _LabTimerLbl_0 As System.Windows.Forms.Label
	Public WithEvents LabTimer As Microsoft.VisualBasic.Compatibility.VB6.TimerArray
	Public WithEvents LabTimerComment As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents LabTimerLbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents LabTimerRec As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents SRLabTimer As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents StartLabTimer As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents TimerAction As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LabTimers))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._StartLabTimer_2 = New System.Windows.Forms.Button
        Me._SRLabTimer_2 = New System.Windows.Forms.Button
        Me._LabTimerComment_2 = New System.Windows.Forms.TextBox
        Me._LabTimer_2 = New System.Windows.Forms.Timer(Me.components)
        Me._LabTimerRec_2 = New System.Windows.Forms.Button
        Me._LabTimerRec_1 = New System.Windows.Forms.Button
        Me._LabTimerRec_0 = New System.Windows.Forms.Button
        Me._LabTimer_1 = New System.Windows.Forms.Timer(Me.components)
        Me._LabTimer_0 = New System.Windows.Forms.Timer(Me.components)
        Me._LabTimerComment_1 = New System.Windows.Forms.TextBox
        Me._SRLabTimer_1 = New System.Windows.Forms.Button
        Me._StartLabTimer_1 = New System.Windows.Forms.Button
        Me._LabTimerComment_0 = New System.Windows.Forms.TextBox
        Me._SRLabTimer_0 = New System.Windows.Forms.Button
        Me._StartLabTimer_0 = New System.Windows.Forms.Button
        Me._LabTimerLbl_2 = New System.Windows.Forms.Label
        Me._LabTimerLbl_1 = New System.Windows.Forms.Label
        Me._LabTimerLbl_0 = New System.Windows.Forms.Label
        Me.LabTimer = New Microsoft.VisualBasic.Compatibility.VB6.TimerArray(Me.components)
        Me.LabTimerComment = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LabTimerLbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.LabTimerRec = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.SRLabTimer = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.StartLabTimer = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.TimerAction = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TimerAction0 = New System.Windows.Forms.Label
        Me.TimerAction1 = New System.Windows.Forms.Label
        Me.TimerAction2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        CType(Me.LabTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabTimerComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabTimerLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LabTimerRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SRLabTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartLabTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_StartLabTimer_2
        '
        Me._StartLabTimer_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._StartLabTimer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._StartLabTimer_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._StartLabTimer_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartLabTimer.SetIndex(Me._StartLabTimer_2, CType(2, Short))
        Me._StartLabTimer_2.Location = New System.Drawing.Point(10, 6)
        Me._StartLabTimer_2.Name = "_StartLabTimer_2"
        Me._StartLabTimer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._StartLabTimer_2.Size = New System.Drawing.Size(65, 33)
        Me._StartLabTimer_2.TabIndex = 13
        Me._StartLabTimer_2.Text = "Start"
        Me._StartLabTimer_2.UseVisualStyleBackColor = False
        '
        '_SRLabTimer_2
        '
        Me._SRLabTimer_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._SRLabTimer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._SRLabTimer_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SRLabTimer_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SRLabTimer.SetIndex(Me._SRLabTimer_2, CType(2, Short))
        Me._SRLabTimer_2.Location = New System.Drawing.Point(103, 6)
        Me._SRLabTimer_2.Name = "_SRLabTimer_2"
        Me._SRLabTimer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SRLabTimer_2.Size = New System.Drawing.Size(100, 33)
        Me._SRLabTimer_2.TabIndex = 12
        Me._SRLabTimer_2.Text = "Stop/Reset"
        Me._SRLabTimer_2.UseVisualStyleBackColor = False
        '
        '_LabTimerComment_2
        '
        Me._LabTimerComment_2.AcceptsReturn = True
        Me._LabTimerComment_2.BackColor = System.Drawing.SystemColors.Window
        Me._LabTimerComment_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._LabTimerComment_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerComment_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabTimerComment.SetIndex(Me._LabTimerComment_2, CType(2, Short))
        Me._LabTimerComment_2.Location = New System.Drawing.Point(5, 44)
        Me._LabTimerComment_2.MaxLength = 0
        Me._LabTimerComment_2.Name = "_LabTimerComment_2"
        Me._LabTimerComment_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerComment_2.Size = New System.Drawing.Size(393, 25)
        Me._LabTimerComment_2.TabIndex = 11
        Me._LabTimerComment_2.Text = "Text1"
        '
        '_LabTimer_2
        '
        Me.LabTimer.SetIndex(Me._LabTimer_2, CType(2, Short))
        Me._LabTimer_2.Interval = 1
        '
        '_LabTimerRec_2
        '
        Me._LabTimerRec_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabTimerRec_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabTimerRec_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerRec_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabTimerRec.SetIndex(Me._LabTimerRec_2, CType(2, Short))
        Me._LabTimerRec_2.Location = New System.Drawing.Point(405, 6)
        Me._LabTimerRec_2.Name = "_LabTimerRec_2"
        Me._LabTimerRec_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerRec_2.Size = New System.Drawing.Size(97, 71)
        Me._LabTimerRec_2.TabIndex = 10
        Me._LabTimerRec_2.Text = "Record In LabBook Now"
        Me._LabTimerRec_2.UseVisualStyleBackColor = False
        '
        '_LabTimerRec_1
        '
        Me._LabTimerRec_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabTimerRec_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabTimerRec_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerRec_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabTimerRec.SetIndex(Me._LabTimerRec_1, CType(1, Short))
        Me._LabTimerRec_1.Location = New System.Drawing.Point(405, 6)
        Me._LabTimerRec_1.Name = "_LabTimerRec_1"
        Me._LabTimerRec_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerRec_1.Size = New System.Drawing.Size(97, 75)
        Me._LabTimerRec_1.TabIndex = 9
        Me._LabTimerRec_1.Text = "Record In LabBook Now"
        Me._LabTimerRec_1.UseVisualStyleBackColor = False
        '
        '_LabTimerRec_0
        '
        Me._LabTimerRec_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabTimerRec_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabTimerRec_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerRec_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabTimerRec.SetIndex(Me._LabTimerRec_0, CType(0, Short))
        Me._LabTimerRec_0.Location = New System.Drawing.Point(405, 6)
        Me._LabTimerRec_0.Name = "_LabTimerRec_0"
        Me._LabTimerRec_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerRec_0.Size = New System.Drawing.Size(97, 75)
        Me._LabTimerRec_0.TabIndex = 8
        Me._LabTimerRec_0.Text = "Record In LabBook Now"
        Me._LabTimerRec_0.UseVisualStyleBackColor = False
        '
        '_LabTimer_1
        '
        Me.LabTimer.SetIndex(Me._LabTimer_1, CType(1, Short))
        Me._LabTimer_1.Interval = 1
        '
        '_LabTimer_0
        '
        Me.LabTimer.SetIndex(Me._LabTimer_0, CType(0, Short))
        Me._LabTimer_0.Interval = 1
        '
        '_LabTimerComment_1
        '
        Me._LabTimerComment_1.AcceptsReturn = True
        Me._LabTimerComment_1.BackColor = System.Drawing.SystemColors.Window
        Me._LabTimerComment_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._LabTimerComment_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerComment_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabTimerComment.SetIndex(Me._LabTimerComment_1, CType(1, Short))
        Me._LabTimerComment_1.Location = New System.Drawing.Point(5, 44)
        Me._LabTimerComment_1.MaxLength = 0
        Me._LabTimerComment_1.Name = "_LabTimerComment_1"
        Me._LabTimerComment_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerComment_1.Size = New System.Drawing.Size(393, 25)
        Me._LabTimerComment_1.TabIndex = 7
        Me._LabTimerComment_1.Text = "Text1"
        '
        '_SRLabTimer_1
        '
        Me._SRLabTimer_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._SRLabTimer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._SRLabTimer_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SRLabTimer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SRLabTimer.SetIndex(Me._SRLabTimer_1, CType(1, Short))
        Me._SRLabTimer_1.Location = New System.Drawing.Point(103, 6)
        Me._SRLabTimer_1.Name = "_SRLabTimer_1"
        Me._SRLabTimer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SRLabTimer_1.Size = New System.Drawing.Size(100, 33)
        Me._SRLabTimer_1.TabIndex = 6
        Me._SRLabTimer_1.Text = "Stop/Reset"
        Me._SRLabTimer_1.UseVisualStyleBackColor = False
        '
        '_StartLabTimer_1
        '
        Me._StartLabTimer_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._StartLabTimer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._StartLabTimer_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._StartLabTimer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartLabTimer.SetIndex(Me._StartLabTimer_1, CType(1, Short))
        Me._StartLabTimer_1.Location = New System.Drawing.Point(10, 6)
        Me._StartLabTimer_1.Name = "_StartLabTimer_1"
        Me._StartLabTimer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._StartLabTimer_1.Size = New System.Drawing.Size(65, 33)
        Me._StartLabTimer_1.TabIndex = 5
        Me._StartLabTimer_1.Text = "Start"
        Me._StartLabTimer_1.UseVisualStyleBackColor = False
        '
        '_LabTimerComment_0
        '
        Me._LabTimerComment_0.AcceptsReturn = True
        Me._LabTimerComment_0.BackColor = System.Drawing.SystemColors.Window
        Me._LabTimerComment_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._LabTimerComment_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerComment_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabTimerComment.SetIndex(Me._LabTimerComment_0, CType(0, Short))
        Me._LabTimerComment_0.Location = New System.Drawing.Point(5, 44)
        Me._LabTimerComment_0.MaxLength = 0
        Me._LabTimerComment_0.Name = "_LabTimerComment_0"
        Me._LabTimerComment_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerComment_0.Size = New System.Drawing.Size(393, 25)
        Me._LabTimerComment_0.TabIndex = 3
        Me._LabTimerComment_0.Text = "Text1"
        '
        '_SRLabTimer_0
        '
        Me._SRLabTimer_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._SRLabTimer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._SRLabTimer_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._SRLabTimer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SRLabTimer.SetIndex(Me._SRLabTimer_0, CType(0, Short))
        Me._SRLabTimer_0.Location = New System.Drawing.Point(103, 7)
        Me._SRLabTimer_0.Name = "_SRLabTimer_0"
        Me._SRLabTimer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._SRLabTimer_0.Size = New System.Drawing.Size(100, 33)
        Me._SRLabTimer_0.TabIndex = 2
        Me._SRLabTimer_0.Text = "Stop/Reset"
        Me._SRLabTimer_0.UseVisualStyleBackColor = False
        '
        '_StartLabTimer_0
        '
        Me._StartLabTimer_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._StartLabTimer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._StartLabTimer_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._StartLabTimer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartLabTimer.SetIndex(Me._StartLabTimer_0, CType(0, Short))
        Me._StartLabTimer_0.Location = New System.Drawing.Point(10, 7)
        Me._StartLabTimer_0.Name = "_StartLabTimer_0"
        Me._StartLabTimer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._StartLabTimer_0.Size = New System.Drawing.Size(65, 33)
        Me._StartLabTimer_0.TabIndex = 1
        Me._StartLabTimer_0.Text = "Start"
        Me._StartLabTimer_0.UseVisualStyleBackColor = False
        '
        '_LabTimerLbl_2
        '
        Me._LabTimerLbl_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabTimerLbl_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._LabTimerLbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabTimerLbl_2.Font = New System.Drawing.Font("Arial", 20.03478!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerLbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabTimerLbl.SetIndex(Me._LabTimerLbl_2, CType(2, Short))
        Me._LabTimerLbl_2.Location = New System.Drawing.Point(213, 6)
        Me._LabTimerLbl_2.Name = "_LabTimerLbl_2"
        Me._LabTimerLbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerLbl_2.Size = New System.Drawing.Size(185, 33)
        Me._LabTimerLbl_2.TabIndex = 14
        Me._LabTimerLbl_2.Text = "0"
        Me._LabTimerLbl_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_LabTimerLbl_1
        '
        Me._LabTimerLbl_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabTimerLbl_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._LabTimerLbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabTimerLbl_1.Font = New System.Drawing.Font("Arial", 20.03478!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerLbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabTimerLbl.SetIndex(Me._LabTimerLbl_1, CType(1, Short))
        Me._LabTimerLbl_1.Location = New System.Drawing.Point(213, 6)
        Me._LabTimerLbl_1.Name = "_LabTimerLbl_1"
        Me._LabTimerLbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerLbl_1.Size = New System.Drawing.Size(185, 33)
        Me._LabTimerLbl_1.TabIndex = 4
        Me._LabTimerLbl_1.Text = "0"
        Me._LabTimerLbl_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_LabTimerLbl_0
        '
        Me._LabTimerLbl_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabTimerLbl_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._LabTimerLbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabTimerLbl_0.Font = New System.Drawing.Font("Arial", 20.03478!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._LabTimerLbl_0.ForeColor = System.Drawing.Color.Black
        Me.LabTimerLbl.SetIndex(Me._LabTimerLbl_0, CType(0, Short))
        Me._LabTimerLbl_0.Location = New System.Drawing.Point(213, 6)
        Me._LabTimerLbl_0.Name = "_LabTimerLbl_0"
        Me._LabTimerLbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabTimerLbl_0.Size = New System.Drawing.Size(185, 33)
        Me._LabTimerLbl_0.TabIndex = 0
        Me._LabTimerLbl_0.Text = "0"
        Me._LabTimerLbl_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TimerAction0
        '
        Me.TimerAction0.AutoSize = True
        Me.TimerAction.SetIndex(Me.TimerAction0, CType(0, Short))
        Me.TimerAction0.Location = New System.Drawing.Point(5, 70)
        Me.TimerAction0.Name = "TimerAction0"
        Me.TimerAction0.Size = New System.Drawing.Size(56, 16)
        Me.TimerAction0.TabIndex = 9
        Me.TimerAction0.Text = "Actions:"
        '
        'TimerAction1
        '
        Me.TimerAction1.AutoSize = True
        Me.TimerAction.SetIndex(Me.TimerAction1, CType(1, Short))
        Me.TimerAction1.Location = New System.Drawing.Point(5, 72)
        Me.TimerAction1.Name = "TimerAction1"
        Me.TimerAction1.Size = New System.Drawing.Size(56, 16)
        Me.TimerAction1.TabIndex = 10
        Me.TimerAction1.Text = "Actions:"
        '
        'TimerAction2
        '
        Me.TimerAction2.AutoSize = True
        Me.TimerAction.SetIndex(Me.TimerAction2, CType(2, Short))
        Me.TimerAction2.Location = New System.Drawing.Point(5, 72)
        Me.TimerAction2.Name = "TimerAction2"
        Me.TimerAction2.Size = New System.Drawing.Size(56, 16)
        Me.TimerAction2.TabIndex = 15
        Me.TimerAction2.Text = "Actions:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TimerAction0)
        Me.Panel1.Controls.Add(Me._LabTimerRec_0)
        Me.Panel1.Controls.Add(Me._LabTimerComment_0)
        Me.Panel1.Controls.Add(Me._SRLabTimer_0)
        Me.Panel1.Controls.Add(Me._StartLabTimer_0)
        Me.Panel1.Controls.Add(Me._LabTimerLbl_0)
        Me.Panel1.Location = New System.Drawing.Point(3, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(508, 90)
        Me.Panel1.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TimerAction1)
        Me.Panel2.Controls.Add(Me._LabTimerRec_1)
        Me.Panel2.Controls.Add(Me._LabTimerComment_1)
        Me.Panel2.Controls.Add(Me._SRLabTimer_1)
        Me.Panel2.Controls.Add(Me._StartLabTimer_1)
        Me.Panel2.Controls.Add(Me._LabTimerLbl_1)
        Me.Panel2.Location = New System.Drawing.Point(3, 114)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(508, 90)
        Me.Panel2.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.TimerAction2)
        Me.Panel3.Controls.Add(Me._StartLabTimer_2)
        Me.Panel3.Controls.Add(Me._SRLabTimer_2)
        Me.Panel3.Controls.Add(Me._LabTimerComment_2)
        Me.Panel3.Controls.Add(Me._LabTimerRec_2)
        Me.Panel3.Controls.Add(Me._LabTimerLbl_2)
        Me.Panel3.Location = New System.Drawing.Point(3, 218)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(508, 90)
        Me.Panel3.TabIndex = 17
        '
        'LabTimers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Cornsilk
        Me.ClientSize = New System.Drawing.Size(514, 312)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "LabTimers"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "LabBook Timers"
        CType(Me.LabTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabTimerComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabTimerLbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabTimerRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SRLabTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartLabTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TimerAction0 As System.Windows.Forms.Label
    Friend WithEvents TimerAction1 As System.Windows.Forms.Label
    Friend WithEvents TimerAction2 As System.Windows.Forms.Label
#End Region
End Class
