<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrackerInteractionWindow
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrackerInteractionWindow))
        Me.CopyFileInfos = New System.Windows.Forms.Button()
        Me.CamSettings = New System.Windows.Forms.GroupBox()
        Me.BrightRoom = New System.Windows.Forms.RadioButton()
        Me.DarkRoom = New System.Windows.Forms.RadioButton()
        Me.IniFile = New System.Windows.Forms.Label()
        Me.ZtrackerInfos = New System.Windows.Forms.Button()
        Me.InteractionToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.AutoCheckBox = New System.Windows.Forms.GroupBox()
        Me.TrackStuck = New System.Windows.Forms.CheckBox()
        Me.SyncBox = New System.Windows.Forms.CheckBox()
        Me.SaveBox = New System.Windows.Forms.CheckBox()
        Me.CheetahCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckInterval = New System.Windows.Forms.NumericUpDown()
        Me.TrackConnectionCheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.QuickView = New System.Windows.Forms.PictureBox()
        Me.PlotTrack = New System.Windows.Forms.CheckBox()
        Me.TrackPlotTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Px = New System.Windows.Forms.Label()
        Me.Py = New System.Windows.Forms.Label()
        Me.ClearQuickView = New System.Windows.Forms.Button()
        Me.PlotFrequency = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DotSize = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PntCols = New System.Windows.Forms.GroupBox()
        Me.ColBlk = New System.Windows.Forms.RadioButton()
        Me.ColR = New System.Windows.Forms.RadioButton()
        Me.ColG = New System.Windows.Forms.RadioButton()
        Me.CamSettings.SuspendLayout()
        Me.AutoCheckBox.SuspendLayout()
        CType(Me.CheckInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuickView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlotFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DotSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PntCols.SuspendLayout()
        Me.SuspendLayout()
        '
        'CopyFileInfos
        '
        Me.CopyFileInfos.BackColor = System.Drawing.Color.LightCyan
        Me.CopyFileInfos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopyFileInfos.Location = New System.Drawing.Point(11, 48)
        Me.CopyFileInfos.Name = "CopyFileInfos"
        Me.CopyFileInfos.Size = New System.Drawing.Size(233, 39)
        Me.CopyFileInfos.TabIndex = 0
        Me.CopyFileInfos.Text = "Copy File Infos to NoteBook"
        Me.CopyFileInfos.UseVisualStyleBackColor = False
        '
        'CamSettings
        '
        Me.CamSettings.BackColor = System.Drawing.Color.LightCyan
        Me.CamSettings.Controls.Add(Me.BrightRoom)
        Me.CamSettings.Controls.Add(Me.DarkRoom)
        Me.CamSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CamSettings.Location = New System.Drawing.Point(250, 48)
        Me.CamSettings.Name = "CamSettings"
        Me.CamSettings.Size = New System.Drawing.Size(168, 93)
        Me.CamSettings.TabIndex = 2
        Me.CamSettings.TabStop = False
        Me.CamSettings.Text = "Presets"
        Me.InteractionToolTip.SetToolTip(Me.CamSettings, "Automatic Settings of the Tracker Camera")
        '
        'BrightRoom
        '
        Me.BrightRoom.AutoSize = True
        Me.BrightRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrightRoom.Location = New System.Drawing.Point(13, 62)
        Me.BrightRoom.Name = "BrightRoom"
        Me.BrightRoom.Size = New System.Drawing.Size(110, 22)
        Me.BrightRoom.TabIndex = 4
        Me.BrightRoom.TabStop = True
        Me.BrightRoom.Text = "Bright Room"
        Me.BrightRoom.UseVisualStyleBackColor = True
        '
        'DarkRoom
        '
        Me.DarkRoom.AutoSize = True
        Me.DarkRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DarkRoom.Location = New System.Drawing.Point(13, 30)
        Me.DarkRoom.Name = "DarkRoom"
        Me.DarkRoom.Size = New System.Drawing.Size(104, 22)
        Me.DarkRoom.TabIndex = 3
        Me.DarkRoom.TabStop = True
        Me.DarkRoom.Text = "Dark Room"
        Me.DarkRoom.UseVisualStyleBackColor = True
        '
        'IniFile
        '
        Me.IniFile.AutoSize = True
        Me.IniFile.Font = New System.Drawing.Font("Arial", 8.139131!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IniFile.Location = New System.Drawing.Point(8, 9)
        Me.IniFile.Name = "IniFile"
        Me.IniFile.Size = New System.Drawing.Size(53, 16)
        Me.IniFile.TabIndex = 3
        Me.IniFile.Text = "Ini File:"
        '
        'ZtrackerInfos
        '
        Me.ZtrackerInfos.BackColor = System.Drawing.Color.LightCyan
        Me.ZtrackerInfos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZtrackerInfos.Location = New System.Drawing.Point(11, 102)
        Me.ZtrackerInfos.Name = "ZtrackerInfos"
        Me.ZtrackerInfos.Size = New System.Drawing.Size(233, 39)
        Me.ZtrackerInfos.TabIndex = 4
        Me.ZtrackerInfos.Text = "Record ZTracker Parameters"
        Me.ZtrackerInfos.UseVisualStyleBackColor = False
        '
        'AutoCheckBox
        '
        Me.AutoCheckBox.BackColor = System.Drawing.Color.LightCyan
        Me.AutoCheckBox.Controls.Add(Me.TrackStuck)
        Me.AutoCheckBox.Controls.Add(Me.SyncBox)
        Me.AutoCheckBox.Controls.Add(Me.SaveBox)
        Me.AutoCheckBox.Controls.Add(Me.CheetahCheckBox)
        Me.AutoCheckBox.Controls.Add(Me.Label1)
        Me.AutoCheckBox.Controls.Add(Me.CheckInterval)
        Me.AutoCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.139131!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoCheckBox.Location = New System.Drawing.Point(12, 158)
        Me.AutoCheckBox.Name = "AutoCheckBox"
        Me.AutoCheckBox.Size = New System.Drawing.Size(406, 132)
        Me.AutoCheckBox.TabIndex = 5
        Me.AutoCheckBox.TabStop = False
        Me.AutoCheckBox.Text = "AutoCheck"
        Me.InteractionToolTip.SetToolTip(Me.AutoCheckBox, "Parameters for the Automatic Checking of the Tracker Window")
        '
        'TrackStuck
        '
        Me.TrackStuck.AutoSize = True
        Me.TrackStuck.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrackStuck.Location = New System.Drawing.Point(251, 102)
        Me.TrackStuck.Name = "TrackStuck"
        Me.TrackStuck.Size = New System.Drawing.Size(135, 24)
        Me.TrackStuck.TabIndex = 5
        Me.TrackStuck.Text = "Tracker Stuck?"
        Me.TrackStuck.UseVisualStyleBackColor = True
        '
        'SyncBox
        '
        Me.SyncBox.AutoSize = True
        Me.SyncBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyncBox.Location = New System.Drawing.Point(251, 70)
        Me.SyncBox.Name = "SyncBox"
        Me.SyncBox.Size = New System.Drawing.Size(132, 24)
        Me.SyncBox.TabIndex = 4
        Me.SyncBox.Text = "Periodic Sync?"
        Me.SyncBox.UseVisualStyleBackColor = True
        '
        'SaveBox
        '
        Me.SaveBox.AutoSize = True
        Me.SaveBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveBox.Location = New System.Drawing.Point(23, 102)
        Me.SaveBox.Name = "SaveBox"
        Me.SaveBox.Size = New System.Drawing.Size(85, 24)
        Me.SaveBox.TabIndex = 3
        Me.SaveBox.Text = "Saving?"
        Me.SaveBox.UseVisualStyleBackColor = True
        '
        'CheetahCheckBox
        '
        Me.CheetahCheckBox.AutoSize = True
        Me.CheetahCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheetahCheckBox.Location = New System.Drawing.Point(23, 70)
        Me.CheetahCheckBox.Name = "CheetahCheckBox"
        Me.CheetahCheckBox.Size = New System.Drawing.Size(183, 24)
        Me.CheetahCheckBox.TabIndex = 2
        Me.CheetahCheckBox.Text = "Cheetah Connection?"
        Me.CheetahCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Time Interval (min)"
        '
        'CheckInterval
        '
        Me.CheckInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckInterval.Location = New System.Drawing.Point(193, 28)
        Me.CheckInterval.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.CheckInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CheckInterval.Name = "CheckInterval"
        Me.CheckInterval.Size = New System.Drawing.Size(63, 26)
        Me.CheckInterval.TabIndex = 0
        Me.CheckInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TrackConnectionCheckTimer
        '
        Me.TrackConnectionCheckTimer.Interval = 10000
        '
        'QuickView
        '
        Me.QuickView.BackColor = System.Drawing.Color.LightGray
        Me.QuickView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.QuickView.Location = New System.Drawing.Point(431, 6)
        Me.QuickView.Name = "QuickView"
        Me.QuickView.Size = New System.Drawing.Size(397, 291)
        Me.QuickView.TabIndex = 6
        Me.QuickView.TabStop = False
        '
        'PlotTrack
        '
        Me.PlotTrack.AutoSize = True
        Me.PlotTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlotTrack.Location = New System.Drawing.Point(847, 12)
        Me.PlotTrack.Name = "PlotTrack"
        Me.PlotTrack.Size = New System.Drawing.Size(79, 22)
        Me.PlotTrack.TabIndex = 7
        Me.PlotTrack.Text = "Track?"
        Me.PlotTrack.UseVisualStyleBackColor = True
        '
        'TrackPlotTimer
        '
        Me.TrackPlotTimer.Interval = 1000
        '
        'Px
        '
        Me.Px.AutoSize = True
        Me.Px.Location = New System.Drawing.Point(862, 48)
        Me.Px.Name = "Px"
        Me.Px.Size = New System.Drawing.Size(24, 17)
        Me.Px.TabIndex = 8
        Me.Px.Text = "__"
        '
        'Py
        '
        Me.Py.AutoSize = True
        Me.Py.Location = New System.Drawing.Point(906, 48)
        Me.Py.Name = "Py"
        Me.Py.Size = New System.Drawing.Size(24, 17)
        Me.Py.TabIndex = 9
        Me.Py.Text = "__"
        '
        'ClearQuickView
        '
        Me.ClearQuickView.Location = New System.Drawing.Point(857, 275)
        Me.ClearQuickView.Name = "ClearQuickView"
        Me.ClearQuickView.Size = New System.Drawing.Size(75, 23)
        Me.ClearQuickView.TabIndex = 10
        Me.ClearQuickView.Text = "Clear"
        Me.ClearQuickView.UseVisualStyleBackColor = True
        '
        'PlotFrequency
        '
        Me.PlotFrequency.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.PlotFrequency.Location = New System.Drawing.Point(852, 231)
        Me.PlotFrequency.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.PlotFrequency.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.PlotFrequency.Name = "PlotFrequency"
        Me.PlotFrequency.Size = New System.Drawing.Size(85, 22)
        Me.PlotFrequency.TabIndex = 11
        Me.PlotFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PlotFrequency.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(837, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 17)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Plot Interval (ms)"
        '
        'DotSize
        '
        Me.DotSize.Location = New System.Drawing.Point(863, 178)
        Me.DotSize.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.DotSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.DotSize.Name = "DotSize"
        Me.DotSize.Size = New System.Drawing.Size(63, 22)
        Me.DotSize.TabIndex = 13
        Me.DotSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DotSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(866, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "DotSize"
        '
        'PntCols
        '
        Me.PntCols.Controls.Add(Me.ColG)
        Me.PntCols.Controls.Add(Me.ColR)
        Me.PntCols.Controls.Add(Me.ColBlk)
        Me.PntCols.Location = New System.Drawing.Point(834, 92)
        Me.PntCols.Name = "PntCols"
        Me.PntCols.Size = New System.Drawing.Size(121, 51)
        Me.PntCols.TabIndex = 15
        Me.PntCols.TabStop = False
        Me.PntCols.Text = "Dot Color"
        '
        'ColBlk
        '
        Me.ColBlk.AutoSize = True
        Me.ColBlk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.139131!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColBlk.Location = New System.Drawing.Point(5, 22)
        Me.ColBlk.Name = "ColBlk"
        Me.ColBlk.Size = New System.Drawing.Size(36, 21)
        Me.ColBlk.TabIndex = 0
        Me.ColBlk.TabStop = True
        Me.ColBlk.Text = "K"
        Me.ColBlk.UseVisualStyleBackColor = True
        '
        'ColR
        '
        Me.ColR.AutoSize = True
        Me.ColR.BackColor = System.Drawing.Color.Red
        Me.ColR.Location = New System.Drawing.Point(42, 22)
        Me.ColR.Name = "ColR"
        Me.ColR.Size = New System.Drawing.Size(36, 21)
        Me.ColR.TabIndex = 1
        Me.ColR.TabStop = True
        Me.ColR.Text = "R"
        Me.ColR.UseVisualStyleBackColor = False
        '
        'ColG
        '
        Me.ColG.AutoSize = True
        Me.ColG.BackColor = System.Drawing.Color.GreenYellow
        Me.ColG.Location = New System.Drawing.Point(79, 22)
        Me.ColG.Name = "ColG"
        Me.ColG.Size = New System.Drawing.Size(37, 21)
        Me.ColG.TabIndex = 2
        Me.ColG.TabStop = True
        Me.ColG.Text = "G"
        Me.ColG.UseVisualStyleBackColor = False
        '
        'TrackerInteractionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(958, 301)
        Me.Controls.Add(Me.PntCols)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DotSize)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PlotFrequency)
        Me.Controls.Add(Me.ClearQuickView)
        Me.Controls.Add(Me.Py)
        Me.Controls.Add(Me.Px)
        Me.Controls.Add(Me.PlotTrack)
        Me.Controls.Add(Me.QuickView)
        Me.Controls.Add(Me.AutoCheckBox)
        Me.Controls.Add(Me.ZtrackerInfos)
        Me.Controls.Add(Me.IniFile)
        Me.Controls.Add(Me.CamSettings)
        Me.Controls.Add(Me.CopyFileInfos)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TrackerInteractionWindow"
        Me.Text = "ZTracker Interaction Window"
        Me.CamSettings.ResumeLayout(False)
        Me.CamSettings.PerformLayout()
        Me.AutoCheckBox.ResumeLayout(False)
        Me.AutoCheckBox.PerformLayout()
        CType(Me.CheckInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuickView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlotFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DotSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PntCols.ResumeLayout(False)
        Me.PntCols.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CopyFileInfos As System.Windows.Forms.Button
    Friend WithEvents CamSettings As Windows.Forms.GroupBox
    Friend WithEvents BrightRoom As Windows.Forms.RadioButton
    Friend WithEvents DarkRoom As Windows.Forms.RadioButton
    Friend WithEvents IniFile As Windows.Forms.Label
    Friend WithEvents ZtrackerInfos As Windows.Forms.Button
    Friend WithEvents InteractionToolTip As Windows.Forms.ToolTip
    Friend WithEvents TrackConnectionCheckTimer As Windows.Forms.Timer
    Friend WithEvents AutoCheckBox As Windows.Forms.GroupBox
    Friend WithEvents SaveBox As Windows.Forms.CheckBox
    Friend WithEvents CheetahCheckBox As Windows.Forms.CheckBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents CheckInterval As Windows.Forms.NumericUpDown
    Friend WithEvents SyncBox As Windows.Forms.CheckBox
    Friend WithEvents TrackStuck As Windows.Forms.CheckBox
    Friend WithEvents PlotTrack As Windows.Forms.CheckBox
    Friend WithEvents TrackPlotTimer As Windows.Forms.Timer
    Friend WithEvents Px As Windows.Forms.Label
    Friend WithEvents Py As Windows.Forms.Label
    Public WithEvents QuickView As Windows.Forms.PictureBox
    Friend WithEvents ClearQuickView As Windows.Forms.Button
    Friend WithEvents PlotFrequency As Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents DotSize As Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents PntCols As Windows.Forms.GroupBox
    Friend WithEvents ColR As Windows.Forms.RadioButton
    Friend WithEvents ColBlk As Windows.Forms.RadioButton
    Friend WithEvents ColG As Windows.Forms.RadioButton
End Class
