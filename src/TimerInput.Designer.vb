<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimerInput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TimerInput))
        Me.Hours = New System.Windows.Forms.NumericUpDown()
        Me.Mins = New System.Windows.Forms.NumericUpDown()
        Me.Secs = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckSound = New System.Windows.Forms.CheckBox()
        Me.CheckPopUp = New System.Windows.Forms.CheckBox()
        Me.Setok = New System.Windows.Forms.Button()
        Me.ActionList = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckRepeat = New System.Windows.Forms.CheckBox()
        CType(Me.Hours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Secs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Hours
        '
        Me.Hours.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hours.Location = New System.Drawing.Point(11, 20)
        Me.Hours.Margin = New System.Windows.Forms.Padding(4)
        Me.Hours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.Hours.Name = "Hours"
        Me.Hours.Size = New System.Drawing.Size(68, 40)
        Me.Hours.TabIndex = 0
        '
        'Mins
        '
        Me.Mins.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mins.Location = New System.Drawing.Point(100, 20)
        Me.Mins.Margin = New System.Windows.Forms.Padding(4)
        Me.Mins.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Mins.Name = "Mins"
        Me.Mins.Size = New System.Drawing.Size(68, 40)
        Me.Mins.TabIndex = 1
        '
        'Secs
        '
        Me.Secs.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secs.Location = New System.Drawing.Point(188, 20)
        Me.Secs.Margin = New System.Windows.Forms.Padding(4)
        Me.Secs.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Secs.Name = "Secs"
        Me.Secs.Size = New System.Drawing.Size(68, 40)
        Me.Secs.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(75, 21)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 39)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(163, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 39)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = ":"
        '
        'CheckSound
        '
        Me.CheckSound.AutoSize = True
        Me.CheckSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckSound.Location = New System.Drawing.Point(121, 70)
        Me.CheckSound.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckSound.Name = "CheckSound"
        Me.CheckSound.Size = New System.Drawing.Size(71, 22)
        Me.CheckSound.TabIndex = 5
        Me.CheckSound.Text = "Beep?"
        Me.CheckSound.UseVisualStyleBackColor = True
        '
        'CheckPopUp
        '
        Me.CheckPopUp.AutoSize = True
        Me.CheckPopUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPopUp.Location = New System.Drawing.Point(121, 94)
        Me.CheckPopUp.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckPopUp.Name = "CheckPopUp"
        Me.CheckPopUp.Size = New System.Drawing.Size(145, 22)
        Me.CheckPopUp.TabIndex = 6
        Me.CheckPopUp.Text = "Pop Up Window?"
        Me.CheckPopUp.UseVisualStyleBackColor = True
        '
        'Setok
        '
        Me.Setok.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Setok.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Setok.Location = New System.Drawing.Point(9, 82)
        Me.Setok.Margin = New System.Windows.Forms.Padding(4)
        Me.Setok.Name = "Setok"
        Me.Setok.Size = New System.Drawing.Size(97, 42)
        Me.Setok.TabIndex = 9
        Me.Setok.Text = "Set"
        Me.Setok.UseVisualStyleBackColor = False
        '
        'ActionList
        '
        Me.ActionList.FormattingEnabled = True
        Me.ActionList.ItemHeight = 16
        Me.ActionList.Location = New System.Drawing.Point(8, 9)
        Me.ActionList.Margin = New System.Windows.Forms.Padding(4)
        Me.ActionList.Name = "ActionList"
        Me.ActionList.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ActionList.Size = New System.Drawing.Size(215, 116)
        Me.ActionList.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ActionList)
        Me.Panel1.Location = New System.Drawing.Point(291, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(228, 132)
        Me.Panel1.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 2)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "hours"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(100, 2)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 17)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "mins"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(188, 2)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "secs"
        '
        'CheckRepeat
        '
        Me.CheckRepeat.AutoSize = True
        Me.CheckRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.CheckRepeat.Location = New System.Drawing.Point(121, 117)
        Me.CheckRepeat.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckRepeat.Name = "CheckRepeat"
        Me.CheckRepeat.Size = New System.Drawing.Size(84, 22)
        Me.CheckRepeat.TabIndex = 13
        Me.CheckRepeat.Text = "Repeat?"
        Me.CheckRepeat.UseVisualStyleBackColor = True
        '
        'TimerInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(521, 138)
        Me.Controls.Add(Me.CheckRepeat)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Setok)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CheckPopUp)
        Me.Controls.Add(Me.Secs)
        Me.Controls.Add(Me.CheckSound)
        Me.Controls.Add(Me.Mins)
        Me.Controls.Add(Me.Hours)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "TimerInput"
        Me.Text = "Set Timer for CountDown"
        CType(Me.Hours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Secs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents Mins As System.Windows.Forms.NumericUpDown
    Friend WithEvents Secs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckSound As System.Windows.Forms.CheckBox
    Friend WithEvents CheckPopUp As System.Windows.Forms.CheckBox
    Friend WithEvents Setok As System.Windows.Forms.Button
    Friend WithEvents ActionList As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckRepeat As System.Windows.Forms.CheckBox
End Class
