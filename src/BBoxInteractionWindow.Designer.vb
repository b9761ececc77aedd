<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BBoxInteractionWindow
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
        Me.PollInterval = New System.Windows.Forms.Label()
        Me.ButtonBoxDisplay = New System.Windows.Forms.GroupBox()
        Me.BBoxMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadIniFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniFileName = New System.Windows.Forms.Label()
        Me.BboxToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BBoxMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PollInterval
        '
        Me.PollInterval.AutoSize = True
        Me.PollInterval.BackColor = System.Drawing.Color.Salmon
        Me.PollInterval.Location = New System.Drawing.Point(627, 28)
        Me.PollInterval.Name = "PollInterval"
        Me.PollInterval.Size = New System.Drawing.Size(54, 17)
        Me.PollInterval.TabIndex = 0
        Me.PollInterval.Text = "500 ms"
        '
        'ButtonBoxDisplay
        '
        Me.ButtonBoxDisplay.Location = New System.Drawing.Point(15, 68)
        Me.ButtonBoxDisplay.Name = "ButtonBoxDisplay"
        Me.ButtonBoxDisplay.Size = New System.Drawing.Size(328, 271)
        Me.ButtonBoxDisplay.TabIndex = 17
        Me.ButtonBoxDisplay.TabStop = False
        Me.ButtonBoxDisplay.Text = "Button Box"
        '
        'BBoxMenuStrip
        '
        Me.BBoxMenuStrip.ImageScalingSize = New System.Drawing.Size(19, 19)
        Me.BBoxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem})
        Me.BBoxMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.BBoxMenuStrip.Name = "BBoxMenuStrip"
        Me.BBoxMenuStrip.Size = New System.Drawing.Size(693, 28)
        Me.BBoxMenuStrip.TabIndex = 18
        Me.BBoxMenuStrip.Text = "MenuStrip1"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadIniFileToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(57, 24)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'LoadIniFileToolStripMenuItem
        '
        Me.LoadIniFileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 11.26957!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadIniFileToolStripMenuItem.Name = "LoadIniFileToolStripMenuItem"
        Me.LoadIniFileToolStripMenuItem.Size = New System.Drawing.Size(208, 30)
        Me.LoadIniFileToolStripMenuItem.Text = "ReLoad Ini File"
        '
        'IniFileName
        '
        Me.IniFileName.AutoSize = True
        Me.IniFileName.Location = New System.Drawing.Point(15, 36)
        Me.IniFileName.Name = "IniFileName"
        Me.IniFileName.Size = New System.Drawing.Size(77, 17)
        Me.IniFileName.TabIndex = 19
        Me.IniFileName.Text = "<filename>"
        '
        'BBoxInteractionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(693, 353)
        Me.Controls.Add(Me.IniFileName)
        Me.Controls.Add(Me.ButtonBoxDisplay)
        Me.Controls.Add(Me.PollInterval)
        Me.Controls.Add(Me.BBoxMenuStrip)
        Me.MainMenuStrip = Me.BBoxMenuStrip
        Me.Name = "BBoxInteractionWindow"
        Me.Text = "Button Box Interaction"
        Me.BBoxMenuStrip.ResumeLayout(False)
        Me.BBoxMenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PollInterval As Label
    Friend WithEvents ButtonBoxDisplay As GroupBox
    Friend WithEvents BBoxMenuStrip As MenuStrip
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadIniFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IniFileName As Label
    Friend WithEvents BboxToolTip As ToolTip
End Class
