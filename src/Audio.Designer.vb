<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Audio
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
        Me.AudioRec = New System.Windows.Forms.Button()
        Me.AudioPlay = New System.Windows.Forms.Button()
        Me.AudioSave = New System.Windows.Forms.Button()
        Me.AudioFname = New System.Windows.Forms.Label()
        Me.AudioStatus = New System.Windows.Forms.Label()
        Me.Autoname = New System.Windows.Forms.CheckBox()
        Me.SaveAudioFile = New System.Windows.Forms.SaveFileDialog()
        Me.OpenAudioFile = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'AudioRec
        '
        Me.AudioRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AudioRec.Location = New System.Drawing.Point(12, 33)
        Me.AudioRec.Name = "AudioRec"
        Me.AudioRec.Size = New System.Drawing.Size(75, 35)
        Me.AudioRec.TabIndex = 0
        Me.AudioRec.Text = "Record"
        Me.AudioRec.UseVisualStyleBackColor = True
        '
        'AudioPlay
        '
        Me.AudioPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AudioPlay.Location = New System.Drawing.Point(130, 33)
        Me.AudioPlay.Name = "AudioPlay"
        Me.AudioPlay.Size = New System.Drawing.Size(75, 35)
        Me.AudioPlay.TabIndex = 1
        Me.AudioPlay.Text = "Play"
        Me.AudioPlay.UseVisualStyleBackColor = True
        '
        'AudioSave
        '
        Me.AudioSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AudioSave.Location = New System.Drawing.Point(248, 33)
        Me.AudioSave.Name = "AudioSave"
        Me.AudioSave.Size = New System.Drawing.Size(75, 35)
        Me.AudioSave.TabIndex = 2
        Me.AudioSave.Text = "Save"
        Me.AudioSave.UseVisualStyleBackColor = True
        '
        'AudioFname
        '
        Me.AudioFname.AutoSize = True
        Me.AudioFname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AudioFname.Location = New System.Drawing.Point(9, 9)
        Me.AudioFname.Name = "AudioFname"
        Me.AudioFname.Size = New System.Drawing.Size(92, 15)
        Me.AudioFname.TabIndex = 3
        Me.AudioFname.Text = "AudioFileName"
        '
        'AudioStatus
        '
        Me.AudioStatus.AutoSize = True
        Me.AudioStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AudioStatus.Location = New System.Drawing.Point(9, 97)
        Me.AudioStatus.Name = "AudioStatus"
        Me.AudioStatus.Size = New System.Drawing.Size(41, 15)
        Me.AudioStatus.TabIndex = 4
        Me.AudioStatus.Text = "Status"
        '
        'Autoname
        '
        Me.Autoname.AutoSize = True
        Me.Autoname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Autoname.Location = New System.Drawing.Point(242, 74)
        Me.Autoname.Name = "Autoname"
        Me.Autoname.Size = New System.Drawing.Size(95, 20)
        Me.Autoname.TabIndex = 5
        Me.Autoname.Text = "Autoname?"
        Me.Autoname.UseVisualStyleBackColor = True
        '
        'SaveAudioFile
        '
        '
        'OpenAudioFile
        '
        '
        'Audio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PapayaWhip
        Me.ClientSize = New System.Drawing.Size(343, 117)
        Me.Controls.Add(Me.Autoname)
        Me.Controls.Add(Me.AudioStatus)
        Me.Controls.Add(Me.AudioFname)
        Me.Controls.Add(Me.AudioSave)
        Me.Controls.Add(Me.AudioPlay)
        Me.Controls.Add(Me.AudioRec)
        Me.Name = "Audio"
        Me.Text = "LabBook: Audio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AudioRec As System.Windows.Forms.Button
    Friend WithEvents AudioPlay As System.Windows.Forms.Button
    Friend WithEvents AudioSave As System.Windows.Forms.Button
    Friend WithEvents AudioFname As System.Windows.Forms.Label
    Friend WithEvents AudioStatus As System.Windows.Forms.Label
    Friend WithEvents Autoname As CheckBox
    Friend WithEvents SaveAudioFile As SaveFileDialog
    Friend WithEvents OpenAudioFile As OpenFileDialog
End Class
