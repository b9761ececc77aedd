<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SoundPlayerInteractionWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.IniFileLbl = New System.Windows.Forms.Label()
        Me.TSPInteractionToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonList = New System.Windows.Forms.ListBox()
        Me.ActionList = New System.Windows.Forms.ListBox()
        Me.SetPairing = New System.Windows.Forms.Button()
        Me.CurrentPairs = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SndPCopyFileInfos = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'IniFileLbl
        '
        Me.IniFileLbl.AutoSize = True
        Me.IniFileLbl.BackColor = System.Drawing.Color.LightYellow
        Me.IniFileLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IniFileLbl.Location = New System.Drawing.Point(12, 9)
        Me.IniFileLbl.Name = "IniFileLbl"
        Me.IniFileLbl.Size = New System.Drawing.Size(49, 18)
        Me.IniFileLbl.TabIndex = 0
        Me.IniFileLbl.Text = "Ini File"
        '
        'ButtonList
        '
        Me.ButtonList.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonList.FormattingEnabled = True
        Me.ButtonList.ItemHeight = 20
        Me.ButtonList.Location = New System.Drawing.Point(11, 108)
        Me.ButtonList.Name = "ButtonList"
        Me.ButtonList.ScrollAlwaysVisible = True
        Me.ButtonList.Size = New System.Drawing.Size(221, 104)
        Me.ButtonList.TabIndex = 1
        '
        'ActionList
        '
        Me.ActionList.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.01739!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionList.FormattingEnabled = True
        Me.ActionList.ItemHeight = 20
        Me.ActionList.Location = New System.Drawing.Point(239, 108)
        Me.ActionList.Name = "ActionList"
        Me.ActionList.ScrollAlwaysVisible = True
        Me.ActionList.Size = New System.Drawing.Size(204, 104)
        Me.ActionList.TabIndex = 2
        '
        'SetPairing
        '
        Me.SetPairing.BackColor = System.Drawing.Color.LightYellow
        Me.SetPairing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPairing.Location = New System.Drawing.Point(449, 108)
        Me.SetPairing.Name = "SetPairing"
        Me.SetPairing.Size = New System.Drawing.Size(56, 55)
        Me.SetPairing.TabIndex = 3
        Me.SetPairing.Text = "Set"
        Me.SetPairing.UseVisualStyleBackColor = False
        '
        'CurrentPairs
        '
        Me.CurrentPairs.AutoSize = True
        Me.CurrentPairs.Location = New System.Drawing.Point(509, 42)
        Me.CurrentPairs.Name = "CurrentPairs"
        Me.CurrentPairs.Size = New System.Drawing.Size(40, 17)
        Me.CurrentPairs.TabIndex = 4
        Me.CurrentPairs.Text = "Pairs"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 18)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Pair a button with an action"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(91, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Buttons"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(314, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Tag = "Action"
        Me.Label3.Text = "Actions"
        '
        'SndPCopyFileInfos
        '
        Me.SndPCopyFileInfos.BackColor = System.Drawing.Color.LightYellow
        Me.SndPCopyFileInfos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.765218!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SndPCopyFileInfos.Location = New System.Drawing.Point(12, 231)
        Me.SndPCopyFileInfos.Name = "SndPCopyFileInfos"
        Me.SndPCopyFileInfos.Size = New System.Drawing.Size(235, 39)
        Me.SndPCopyFileInfos.TabIndex = 8
        Me.SndPCopyFileInfos.Text = "Copy File Infos to NoteBook"
        Me.SndPCopyFileInfos.UseVisualStyleBackColor = False
        '
        'SoundPlayerInteractionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(725, 291)
        Me.Controls.Add(Me.SndPCopyFileInfos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CurrentPairs)
        Me.Controls.Add(Me.SetPairing)
        Me.Controls.Add(Me.ActionList)
        Me.Controls.Add(Me.ButtonList)
        Me.Controls.Add(Me.IniFileLbl)
        Me.Name = "SoundPlayerInteractionWindow"
        Me.Text = "SoundPlayer-InteractionWindow"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents IniFileLbl As Label
    Friend WithEvents TSPInteractionToolTip As ToolTip
    Friend WithEvents ButtonList As ListBox
    Friend WithEvents ActionList As ListBox
    Friend WithEvents SetPairing As Button
    Friend WithEvents CurrentPairs As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents SndPCopyFileInfos As Button
End Class
