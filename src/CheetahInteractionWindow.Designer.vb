<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheetahInteractionWindow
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
        Me.CIIniFileName = New System.Windows.Forms.Label()
        Me.CIAutoCheck = New System.Windows.Forms.GroupBox()
        Me.CISave = New System.Windows.Forms.CheckBox()
        Me.CITimeIntervalLabel = New System.Windows.Forms.Label()
        Me.CITimeInterval = New System.Windows.Forms.NumericUpDown()
        Me.CISync = New System.Windows.Forms.CheckBox()
        Me.CheetahCheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CIToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheetahTime = New System.Windows.Forms.Label()
        Me.ClearSpkWin = New System.Windows.Forms.CheckBox()
        Me.CheetahMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReloadInitializationFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeSpikeWindowNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CIAutoCheck.SuspendLayout()
        CType(Me.CITimeInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CheetahMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'CIIniFileName
        '
        Me.CIIniFileName.AutoSize = True
        Me.CIIniFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.139131!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CIIniFileName.Location = New System.Drawing.Point(7, 37)
        Me.CIIniFileName.Name = "CIIniFileName"
        Me.CIIniFileName.Size = New System.Drawing.Size(44, 17)
        Me.CIIniFileName.TabIndex = 0
        Me.CIIniFileName.Text = "IniFile"
        '
        'CIAutoCheck
        '
        Me.CIAutoCheck.BackColor = System.Drawing.Color.Linen
        Me.CIAutoCheck.Controls.Add(Me.CISave)
        Me.CIAutoCheck.Controls.Add(Me.CITimeIntervalLabel)
        Me.CIAutoCheck.Controls.Add(Me.CITimeInterval)
        Me.CIAutoCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.139131!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CIAutoCheck.Location = New System.Drawing.Point(10, 124)
        Me.CIAutoCheck.Name = "CIAutoCheck"
        Me.CIAutoCheck.Size = New System.Drawing.Size(394, 120)
        Me.CIAutoCheck.TabIndex = 1
        Me.CIAutoCheck.TabStop = False
        Me.CIAutoCheck.Text = "AutoCheck"
        '
        'CISave
        '
        Me.CISave.AutoSize = True
        Me.CISave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CISave.Location = New System.Drawing.Point(20, 77)
        Me.CISave.Name = "CISave"
        Me.CISave.Size = New System.Drawing.Size(110, 24)
        Me.CISave.TabIndex = 3
        Me.CISave.Text = "Recording?"
        Me.CISave.UseVisualStyleBackColor = True
        '
        'CITimeIntervalLabel
        '
        Me.CITimeIntervalLabel.AutoSize = True
        Me.CITimeIntervalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CITimeIntervalLabel.Location = New System.Drawing.Point(16, 31)
        Me.CITimeIntervalLabel.Name = "CITimeIntervalLabel"
        Me.CITimeIntervalLabel.Size = New System.Drawing.Size(138, 20)
        Me.CITimeIntervalLabel.TabIndex = 1
        Me.CITimeIntervalLabel.Text = "Time Interval (min)"
        '
        'CITimeInterval
        '
        Me.CITimeInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CITimeInterval.Location = New System.Drawing.Point(184, 28)
        Me.CITimeInterval.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.CITimeInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CITimeInterval.Name = "CITimeInterval"
        Me.CITimeInterval.Size = New System.Drawing.Size(68, 26)
        Me.CITimeInterval.TabIndex = 0
        Me.CITimeInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CITimeInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CISync
        '
        Me.CISync.AutoSize = True
        Me.CISync.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CISync.Location = New System.Drawing.Point(15, 77)
        Me.CISync.Name = "CISync"
        Me.CISync.Size = New System.Drawing.Size(132, 24)
        Me.CISync.TabIndex = 2
        Me.CISync.Text = "Periodic Sync?"
        Me.CISync.UseVisualStyleBackColor = True
        '
        'CheetahCheckTimer
        '
        '
        'CheetahTime
        '
        Me.CheetahTime.AutoSize = True
        Me.CheetahTime.Location = New System.Drawing.Point(279, 110)
        Me.CheetahTime.Name = "CheetahTime"
        Me.CheetahTime.Size = New System.Drawing.Size(23, 17)
        Me.CheetahTime.TabIndex = 3
        Me.CheetahTime.Text = "---"
        '
        'ClearSpkWin
        '
        Me.ClearSpkWin.AutoSize = True
        Me.ClearSpkWin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearSpkWin.Location = New System.Drawing.Point(195, 77)
        Me.ClearSpkWin.Name = "ClearSpkWin"
        Me.ClearSpkWin.Size = New System.Drawing.Size(178, 24)
        Me.ClearSpkWin.TabIndex = 4
        Me.ClearSpkWin.Text = "Clear Spike Window?"
        Me.ClearSpkWin.UseVisualStyleBackColor = True
        '
        'CheetahMenuStrip
        '
        Me.CheetahMenuStrip.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.CheetahMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem})
        Me.CheetahMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.CheetahMenuStrip.Name = "CheetahMenuStrip"
        Me.CheetahMenuStrip.Size = New System.Drawing.Size(416, 28)
        Me.CheetahMenuStrip.TabIndex = 5
        Me.CheetahMenuStrip.Text = "MenuStrip1"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReloadInitializationFileToolStripMenuItem, Me.ChangeSpikeWindowNameToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ReloadInitializationFileToolStripMenuItem
        '
        Me.ReloadInitializationFileToolStripMenuItem.Name = "ReloadInitializationFileToolStripMenuItem"
        Me.ReloadInitializationFileToolStripMenuItem.Size = New System.Drawing.Size(276, 26)
        Me.ReloadInitializationFileToolStripMenuItem.Text = "Reload Initialization File"
        '
        'ChangeSpikeWindowNameToolStripMenuItem
        '
        Me.ChangeSpikeWindowNameToolStripMenuItem.Name = "ChangeSpikeWindowNameToolStripMenuItem"
        Me.ChangeSpikeWindowNameToolStripMenuItem.Size = New System.Drawing.Size(276, 26)
        Me.ChangeSpikeWindowNameToolStripMenuItem.Text = "Change Spike Window Name"
        '
        'CheetahInteractionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(416, 252)
        Me.Controls.Add(Me.ClearSpkWin)
        Me.Controls.Add(Me.CheetahTime)
        Me.Controls.Add(Me.CIAutoCheck)
        Me.Controls.Add(Me.CISync)
        Me.Controls.Add(Me.CIIniFileName)
        Me.Controls.Add(Me.CheetahMenuStrip)
        Me.MainMenuStrip = Me.CheetahMenuStrip
        Me.Name = "CheetahInteractionWindow"
        Me.Text = "Cheetah Interaction"
        Me.CIAutoCheck.ResumeLayout(False)
        Me.CIAutoCheck.PerformLayout()
        CType(Me.CITimeInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CheetahMenuStrip.ResumeLayout(False)
        Me.CheetahMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CIIniFileName As System.Windows.Forms.Label
    Friend WithEvents CIAutoCheck As System.Windows.Forms.GroupBox
    Friend WithEvents CITimeIntervalLabel As System.Windows.Forms.Label
    Friend WithEvents CITimeInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents CISave As System.Windows.Forms.CheckBox
    Friend WithEvents CISync As System.Windows.Forms.CheckBox
    Friend WithEvents CheetahCheckTimer As System.Windows.Forms.Timer
    Friend WithEvents CIToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CheetahTime As System.Windows.Forms.Label
    Friend WithEvents ClearSpkWin As System.Windows.Forms.CheckBox
    Friend WithEvents CheetahMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadInitializationFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeSpikeWindowNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
