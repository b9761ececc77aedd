<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheetahCommandCenter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheetahCommandCenter))
        Me.DataBox = New System.Windows.Forms.PictureBox()
        Me.t_label = New System.Windows.Forms.Label()
        Me.cmbCheetahObjects = New System.Windows.Forms.ComboBox()
        Me.AutoClearBox = New System.Windows.Forms.CheckBox()
        Me.InputRangeLabel = New System.Windows.Forms.Label()
        Me.ThresholdLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ClearWG = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AutoScaleBox = New System.Windows.Forms.CheckBox()
        Me.ThresGroupBox = New System.Windows.Forms.GroupBox()
        Me.Threshold_4 = New System.Windows.Forms.HScrollBar()
        Me.Threshold_3 = New System.Windows.Forms.HScrollBar()
        Me.Threshold_2 = New System.Windows.Forms.HScrollBar()
        Me.Threshold_1 = New System.Windows.Forms.HScrollBar()
        Me.CheetahStartStop = New System.Windows.Forms.Button()
        Me.CheetahRecord = New System.Windows.Forms.Button()
        Me.CheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MessageArea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AudioBox = New System.Windows.Forms.CheckBox()
        Me.Audio1 = New System.Windows.Forms.CheckBox()
        Me.Audio2 = New System.Windows.Forms.CheckBox()
        Me.Audio3 = New System.Windows.Forms.CheckBox()
        Me.Audio4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TTAudioVolume = New System.Windows.Forms.HScrollBar()
        Me.InptGroupBox = New System.Windows.Forms.GroupBox()
        Me.InpRange4 = New System.Windows.Forms.NumericUpDown()
        Me.InpRange3 = New System.Windows.Forms.NumericUpDown()
        Me.InpRange2 = New System.Windows.Forms.NumericUpDown()
        Me.InpRange1 = New System.Windows.Forms.NumericUpDown()
        Me.Adjustbox = New System.Windows.Forms.CheckBox()
        Me.NBCSCbuffers = New System.Windows.Forms.NumericUpDown()
        Me.TimeBase = New System.Windows.Forms.Label()
        Me.DCRemove = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SpikeDetect = New System.Windows.Forms.CheckBox()
        Me.Command = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SendComButton = New System.Windows.Forms.Button()
        CType(Me.DataBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ThresGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.InptGroupBox.SuspendLayout()
        CType(Me.InpRange4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InpRange3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InpRange2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InpRange1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NBCSCbuffers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataBox
        '
        Me.DataBox.BackColor = System.Drawing.Color.White
        Me.DataBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataBox.Location = New System.Drawing.Point(5, 53)
        Me.DataBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DataBox.Name = "DataBox"
        Me.DataBox.Size = New System.Drawing.Size(812, 352)
        Me.DataBox.TabIndex = 0
        Me.DataBox.TabStop = False
        '
        't_label
        '
        Me.t_label.AutoSize = True
        Me.t_label.Location = New System.Drawing.Point(8, 30)
        Me.t_label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.t_label.Name = "t_label"
        Me.t_label.Size = New System.Drawing.Size(144, 17)
        Me.t_label.TabIndex = 1
        Me.t_label.Text = "_________________"
        '
        'cmbCheetahObjects
        '
        Me.cmbCheetahObjects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCheetahObjects.Location = New System.Drawing.Point(578, 22)
        Me.cmbCheetahObjects.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbCheetahObjects.Name = "cmbCheetahObjects"
        Me.cmbCheetahObjects.Size = New System.Drawing.Size(148, 24)
        Me.cmbCheetahObjects.TabIndex = 2
        '
        'AutoClearBox
        '
        Me.AutoClearBox.AutoSize = True
        Me.AutoClearBox.Location = New System.Drawing.Point(323, 416)
        Me.AutoClearBox.Margin = New System.Windows.Forms.Padding(4)
        Me.AutoClearBox.Name = "AutoClearBox"
        Me.AutoClearBox.Size = New System.Drawing.Size(97, 21)
        Me.AutoClearBox.TabIndex = 13
        Me.AutoClearBox.Text = "AutoClear?"
        Me.AutoClearBox.UseVisualStyleBackColor = True
        '
        'InputRangeLabel
        '
        Me.InputRangeLabel.AutoSize = True
        Me.InputRangeLabel.Location = New System.Drawing.Point(108, 417)
        Me.InputRangeLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InputRangeLabel.Name = "InputRangeLabel"
        Me.InputRangeLabel.Size = New System.Drawing.Size(21, 17)
        Me.InputRangeLabel.TabIndex = 15
        Me.InputRangeLabel.Text = "IR"
        '
        'ThresholdLabel
        '
        Me.ThresholdLabel.AutoSize = True
        Me.ThresholdLabel.Location = New System.Drawing.Point(108, 442)
        Me.ThresholdLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ThresholdLabel.Name = "ThresholdLabel"
        Me.ThresholdLabel.Size = New System.Drawing.Size(25, 17)
        Me.ThresholdLabel.TabIndex = 16
        Me.ThresholdLabel.Text = "Th"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 417)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Input Range:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 442)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Thresholds:"
        '
        'ClearWG
        '
        Me.ClearWG.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClearWG.Location = New System.Drawing.Point(740, 22)
        Me.ClearWG.Margin = New System.Windows.Forms.Padding(4)
        Me.ClearWG.Name = "ClearWG"
        Me.ClearWG.Size = New System.Drawing.Size(68, 30)
        Me.ClearWG.TabIndex = 19
        Me.ClearWG.Text = "Clear"
        Me.ClearWG.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(437, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Acquisition Channel:"
        '
        'AutoScaleBox
        '
        Me.AutoScaleBox.AutoSize = True
        Me.AutoScaleBox.Location = New System.Drawing.Point(324, 444)
        Me.AutoScaleBox.Margin = New System.Windows.Forms.Padding(4)
        Me.AutoScaleBox.Name = "AutoScaleBox"
        Me.AutoScaleBox.Size = New System.Drawing.Size(99, 21)
        Me.AutoScaleBox.TabIndex = 22
        Me.AutoScaleBox.Text = "AutoScale?"
        Me.AutoScaleBox.UseVisualStyleBackColor = True
        '
        'ThresGroupBox
        '
        Me.ThresGroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ThresGroupBox.Controls.Add(Me.Threshold_4)
        Me.ThresGroupBox.Controls.Add(Me.Threshold_3)
        Me.ThresGroupBox.Controls.Add(Me.Threshold_2)
        Me.ThresGroupBox.Controls.Add(Me.Threshold_1)
        Me.ThresGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThresGroupBox.Location = New System.Drawing.Point(832, 189)
        Me.ThresGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.ThresGroupBox.Name = "ThresGroupBox"
        Me.ThresGroupBox.Padding = New System.Windows.Forms.Padding(4)
        Me.ThresGroupBox.Size = New System.Drawing.Size(373, 150)
        Me.ThresGroupBox.TabIndex = 24
        Me.ThresGroupBox.TabStop = False
        Me.ThresGroupBox.Text = "Thresholds"
        '
        'Threshold_4
        '
        Me.Threshold_4.Location = New System.Drawing.Point(0, 117)
        Me.Threshold_4.Maximum = 500
        Me.Threshold_4.Name = "Threshold_4"
        Me.Threshold_4.Size = New System.Drawing.Size(369, 22)
        Me.Threshold_4.TabIndex = 3
        '
        'Threshold_3
        '
        Me.Threshold_3.Location = New System.Drawing.Point(0, 87)
        Me.Threshold_3.Maximum = 500
        Me.Threshold_3.Name = "Threshold_3"
        Me.Threshold_3.Size = New System.Drawing.Size(369, 22)
        Me.Threshold_3.TabIndex = 2
        '
        'Threshold_2
        '
        Me.Threshold_2.Location = New System.Drawing.Point(0, 57)
        Me.Threshold_2.Maximum = 500
        Me.Threshold_2.Name = "Threshold_2"
        Me.Threshold_2.Size = New System.Drawing.Size(369, 22)
        Me.Threshold_2.TabIndex = 1
        '
        'Threshold_1
        '
        Me.Threshold_1.Location = New System.Drawing.Point(0, 27)
        Me.Threshold_1.Maximum = 500
        Me.Threshold_1.Name = "Threshold_1"
        Me.Threshold_1.Size = New System.Drawing.Size(369, 22)
        Me.Threshold_1.TabIndex = 0
        '
        'CheetahStartStop
        '
        Me.CheetahStartStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CheetahStartStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheetahStartStop.Location = New System.Drawing.Point(12, 23)
        Me.CheetahStartStop.Margin = New System.Windows.Forms.Padding(4)
        Me.CheetahStartStop.Name = "CheetahStartStop"
        Me.CheetahStartStop.Size = New System.Drawing.Size(77, 37)
        Me.CheetahStartStop.TabIndex = 25
        Me.CheetahStartStop.Text = "ACQ"
        Me.CheetahStartStop.UseVisualStyleBackColor = False
        '
        'CheetahRecord
        '
        Me.CheetahRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheetahRecord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheetahRecord.Location = New System.Drawing.Point(12, 71)
        Me.CheetahRecord.Margin = New System.Windows.Forms.Padding(4)
        Me.CheetahRecord.Name = "CheetahRecord"
        Me.CheetahRecord.Size = New System.Drawing.Size(77, 37)
        Me.CheetahRecord.TabIndex = 26
        Me.CheetahRecord.Text = "Record?"
        Me.CheetahRecord.UseVisualStyleBackColor = False
        '
        'CheckTimer
        '
        Me.CheckTimer.Interval = 2000
        '
        'MessageArea
        '
        Me.MessageArea.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MessageArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageArea.Location = New System.Drawing.Point(832, 369)
        Me.MessageArea.Margin = New System.Windows.Forms.Padding(4)
        Me.MessageArea.Multiline = True
        Me.MessageArea.Name = "MessageArea"
        Me.MessageArea.ReadOnly = True
        Me.MessageArea.Size = New System.Drawing.Size(372, 48)
        Me.MessageArea.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(841, 348)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Cheetah Message Area"
        '
        'AudioBox
        '
        Me.AudioBox.AutoSize = True
        Me.AudioBox.Location = New System.Drawing.Point(8, 23)
        Me.AudioBox.Margin = New System.Windows.Forms.Padding(4)
        Me.AudioBox.Name = "AudioBox"
        Me.AudioBox.Size = New System.Drawing.Size(91, 21)
        Me.AudioBox.TabIndex = 30
        Me.AudioBox.Text = "Audio on?"
        Me.AudioBox.UseVisualStyleBackColor = True
        '
        'Audio1
        '
        Me.Audio1.AutoSize = True
        Me.Audio1.Location = New System.Drawing.Point(68, 53)
        Me.Audio1.Margin = New System.Windows.Forms.Padding(4)
        Me.Audio1.Name = "Audio1"
        Me.Audio1.Size = New System.Drawing.Size(35, 21)
        Me.Audio1.TabIndex = 31
        Me.Audio1.Text = "1"
        Me.Audio1.UseVisualStyleBackColor = True
        '
        'Audio2
        '
        Me.Audio2.AutoSize = True
        Me.Audio2.Location = New System.Drawing.Point(119, 53)
        Me.Audio2.Margin = New System.Windows.Forms.Padding(4)
        Me.Audio2.Name = "Audio2"
        Me.Audio2.Size = New System.Drawing.Size(35, 21)
        Me.Audio2.TabIndex = 32
        Me.Audio2.Text = "2"
        Me.Audio2.UseVisualStyleBackColor = True
        '
        'Audio3
        '
        Me.Audio3.AutoSize = True
        Me.Audio3.Location = New System.Drawing.Point(169, 53)
        Me.Audio3.Margin = New System.Windows.Forms.Padding(4)
        Me.Audio3.Name = "Audio3"
        Me.Audio3.Size = New System.Drawing.Size(35, 21)
        Me.Audio3.TabIndex = 33
        Me.Audio3.Text = "3"
        Me.Audio3.UseVisualStyleBackColor = True
        '
        'Audio4
        '
        Me.Audio4.AutoSize = True
        Me.Audio4.Location = New System.Drawing.Point(220, 53)
        Me.Audio4.Margin = New System.Windows.Forms.Padding(4)
        Me.Audio4.Name = "Audio4"
        Me.Audio4.Size = New System.Drawing.Size(35, 21)
        Me.Audio4.TabIndex = 34
        Me.Audio4.Text = "4"
        Me.Audio4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.TTAudioVolume)
        Me.GroupBox2.Controls.Add(Me.Audio4)
        Me.GroupBox2.Controls.Add(Me.Audio3)
        Me.GroupBox2.Controls.Add(Me.Audio2)
        Me.GroupBox2.Controls.Add(Me.Audio1)
        Me.GroupBox2.Controls.Add(Me.AudioBox)
        Me.GroupBox2.Location = New System.Drawing.Point(827, 13)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(279, 78)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Audio"
        '
        'TTAudioVolume
        '
        Me.TTAudioVolume.Location = New System.Drawing.Point(111, 22)
        Me.TTAudioVolume.Minimum = 1
        Me.TTAudioVolume.Name = "TTAudioVolume"
        Me.TTAudioVolume.Size = New System.Drawing.Size(159, 18)
        Me.TTAudioVolume.TabIndex = 35
        Me.TTAudioVolume.Value = 1
        '
        'InptGroupBox
        '
        Me.InptGroupBox.Controls.Add(Me.InpRange4)
        Me.InptGroupBox.Controls.Add(Me.InpRange3)
        Me.InptGroupBox.Controls.Add(Me.InpRange2)
        Me.InptGroupBox.Controls.Add(Me.InpRange1)
        Me.InptGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InptGroupBox.Location = New System.Drawing.Point(832, 124)
        Me.InptGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.InptGroupBox.Name = "InptGroupBox"
        Me.InptGroupBox.Padding = New System.Windows.Forms.Padding(4)
        Me.InptGroupBox.Size = New System.Drawing.Size(339, 58)
        Me.InptGroupBox.TabIndex = 36
        Me.InptGroupBox.TabStop = False
        Me.InptGroupBox.Text = "Input Ranges"
        '
        'InpRange4
        '
        Me.InpRange4.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.InpRange4.Location = New System.Drawing.Point(253, 27)
        Me.InpRange4.Margin = New System.Windows.Forms.Padding(4)
        Me.InpRange4.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.InpRange4.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.InpRange4.Name = "InpRange4"
        Me.InpRange4.Size = New System.Drawing.Size(73, 24)
        Me.InpRange4.TabIndex = 3
        Me.InpRange4.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'InpRange3
        '
        Me.InpRange3.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.InpRange3.Location = New System.Drawing.Point(172, 27)
        Me.InpRange3.Margin = New System.Windows.Forms.Padding(4)
        Me.InpRange3.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.InpRange3.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.InpRange3.Name = "InpRange3"
        Me.InpRange3.Size = New System.Drawing.Size(73, 24)
        Me.InpRange3.TabIndex = 2
        Me.InpRange3.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'InpRange2
        '
        Me.InpRange2.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.InpRange2.Location = New System.Drawing.Point(91, 27)
        Me.InpRange2.Margin = New System.Windows.Forms.Padding(4)
        Me.InpRange2.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.InpRange2.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.InpRange2.Name = "InpRange2"
        Me.InpRange2.Size = New System.Drawing.Size(73, 24)
        Me.InpRange2.TabIndex = 1
        Me.InpRange2.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'InpRange1
        '
        Me.InpRange1.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.InpRange1.Location = New System.Drawing.Point(9, 27)
        Me.InpRange1.Margin = New System.Windows.Forms.Padding(4)
        Me.InpRange1.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.InpRange1.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.InpRange1.Name = "InpRange1"
        Me.InpRange1.Size = New System.Drawing.Size(73, 24)
        Me.InpRange1.TabIndex = 0
        Me.InpRange1.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Adjustbox
        '
        Me.Adjustbox.AutoSize = True
        Me.Adjustbox.Location = New System.Drawing.Point(324, 469)
        Me.Adjustbox.Margin = New System.Windows.Forms.Padding(4)
        Me.Adjustbox.Name = "Adjustbox"
        Me.Adjustbox.Size = New System.Drawing.Size(103, 21)
        Me.Adjustbox.TabIndex = 37
        Me.Adjustbox.Text = "AutoAdjust?"
        Me.Adjustbox.UseVisualStyleBackColor = True
        '
        'NBCSCbuffers
        '
        Me.NBCSCbuffers.Location = New System.Drawing.Point(674, 412)
        Me.NBCSCbuffers.Margin = New System.Windows.Forms.Padding(4)
        Me.NBCSCbuffers.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.NBCSCbuffers.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NBCSCbuffers.Name = "NBCSCbuffers"
        Me.NBCSCbuffers.Size = New System.Drawing.Size(63, 22)
        Me.NBCSCbuffers.TabIndex = 38
        Me.NBCSCbuffers.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'TimeBase
        '
        Me.TimeBase.AutoSize = True
        Me.TimeBase.Location = New System.Drawing.Point(745, 408)
        Me.TimeBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TimeBase.Name = "TimeBase"
        Me.TimeBase.Size = New System.Drawing.Size(71, 17)
        Me.TimeBase.TabIndex = 39
        Me.TimeBase.Text = "TimeBase"
        '
        'DCRemove
        '
        Me.DCRemove.AutoSize = True
        Me.DCRemove.Location = New System.Drawing.Point(471, 416)
        Me.DCRemove.Margin = New System.Windows.Forms.Padding(4)
        Me.DCRemove.Name = "DCRemove"
        Me.DCRemove.Size = New System.Drawing.Size(110, 21)
        Me.DCRemove.TabIndex = 40
        Me.DCRemove.Text = "DC Remove?"
        Me.DCRemove.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.CheetahRecord)
        Me.GroupBox1.Controls.Add(Me.CheetahStartStop)
        Me.GroupBox1.Location = New System.Drawing.Point(1126, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(101, 116)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Control"
        '
        'SpikeDetect
        '
        Me.SpikeDetect.AutoSize = True
        Me.SpikeDetect.Location = New System.Drawing.Point(471, 444)
        Me.SpikeDetect.Margin = New System.Windows.Forms.Padding(4)
        Me.SpikeDetect.Name = "SpikeDetect"
        Me.SpikeDetect.Size = New System.Drawing.Size(115, 21)
        Me.SpikeDetect.TabIndex = 42
        Me.SpikeDetect.Text = "Spike Detect?"
        Me.SpikeDetect.UseVisualStyleBackColor = True
        '
        'Command
        '
        Me.Command.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command.Location = New System.Drawing.Point(749, 466)
        Me.Command.Name = "Command"
        Me.Command.Size = New System.Drawing.Size(430, 23)
        Me.Command.TabIndex = 43
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(832, 446)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 17)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Cheetah Command"
        '
        'SendComButton
        '
        Me.SendComButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendComButton.Location = New System.Drawing.Point(1185, 463)
        Me.SendComButton.Name = "SendComButton"
        Me.SendComButton.Size = New System.Drawing.Size(55, 28)
        Me.SendComButton.TabIndex = 45
        Me.SendComButton.Text = "GO"
        Me.SendComButton.UseVisualStyleBackColor = True
        '
        'CheetahInteractionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1243, 498)
        Me.Controls.Add(Me.SendComButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Command)
        Me.Controls.Add(Me.SpikeDetect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DCRemove)
        Me.Controls.Add(Me.TimeBase)
        Me.Controls.Add(Me.NBCSCbuffers)
        Me.Controls.Add(Me.Adjustbox)
        Me.Controls.Add(Me.InptGroupBox)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MessageArea)
        Me.Controls.Add(Me.ThresGroupBox)
        Me.Controls.Add(Me.AutoScaleBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ClearWG)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ThresholdLabel)
        Me.Controls.Add(Me.InputRangeLabel)
        Me.Controls.Add(Me.AutoClearBox)
        Me.Controls.Add(Me.cmbCheetahObjects)
        Me.Controls.Add(Me.t_label)
        Me.Controls.Add(Me.DataBox)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "CheetahInteractionWindow"
        Me.Text = "Cheetah Command Center"
        CType(Me.DataBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ThresGroupBox.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.InptGroupBox.ResumeLayout(False)
        CType(Me.InpRange4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InpRange3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InpRange2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InpRange1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NBCSCbuffers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataBox As System.Windows.Forms.PictureBox
    Friend WithEvents t_label As System.Windows.Forms.Label
    Friend WithEvents cmbCheetahObjects As System.Windows.Forms.ComboBox
    Friend WithEvents AutoClearBox As System.Windows.Forms.CheckBox
    Friend WithEvents InputRangeLabel As System.Windows.Forms.Label
    Friend WithEvents ThresholdLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ClearWG As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AutoScaleBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThresGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Threshold_1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Threshold_2 As System.Windows.Forms.HScrollBar
    Friend WithEvents Threshold_4 As System.Windows.Forms.HScrollBar
    Friend WithEvents Threshold_3 As System.Windows.Forms.HScrollBar
    Friend WithEvents CheetahStartStop As System.Windows.Forms.Button
    Friend WithEvents CheetahRecord As System.Windows.Forms.Button
    Friend WithEvents CheckTimer As System.Windows.Forms.Timer
    Friend WithEvents MessageArea As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AudioBox As System.Windows.Forms.CheckBox
    Friend WithEvents Audio1 As System.Windows.Forms.CheckBox
    Friend WithEvents Audio2 As System.Windows.Forms.CheckBox
    Friend WithEvents Audio3 As System.Windows.Forms.CheckBox
    Friend WithEvents Audio4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TTAudioVolume As System.Windows.Forms.HScrollBar
    Friend WithEvents InptGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents InpRange4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents InpRange3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents InpRange2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents InpRange1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Adjustbox As System.Windows.Forms.CheckBox
    Friend WithEvents NBCSCbuffers As System.Windows.Forms.NumericUpDown
    Friend WithEvents TimeBase As System.Windows.Forms.Label
    Friend WithEvents DCRemove As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SpikeDetect As System.Windows.Forms.CheckBox
    Friend WithEvents Command As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SendComButton As System.Windows.Forms.Button
End Class
