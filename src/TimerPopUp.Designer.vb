<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimerPopUp
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TimerPopUp))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._TimerStatus_0 = New System.Windows.Forms.Label
        Me._TimerStatus_1 = New System.Windows.Forms.Label
        Me._TimerStatus_2 = New System.Windows.Forms.Label
        Me.TimerStatus = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.TimerStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Timer 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Timer 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Timer 3"
        '
        '_TimerStatus_0
        '
        Me._TimerStatus_0.AutoSize = True
        Me._TimerStatus_0.BackColor = System.Drawing.Color.Lime
        Me._TimerStatus_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerStatus.SetIndex(Me._TimerStatus_0, CType(0, Short))
        Me._TimerStatus_0.Location = New System.Drawing.Point(124, 25)
        Me._TimerStatus_0.Name = "_TimerStatus_0"
        Me._TimerStatus_0.Size = New System.Drawing.Size(19, 20)
        Me._TimerStatus_0.TabIndex = 4
        Me._TimerStatus_0.Text = "--"
        '
        '_TimerStatus_1
        '
        Me._TimerStatus_1.AutoSize = True
        Me._TimerStatus_1.BackColor = System.Drawing.Color.Lime
        Me._TimerStatus_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerStatus.SetIndex(Me._TimerStatus_1, CType(1, Short))
        Me._TimerStatus_1.Location = New System.Drawing.Point(124, 67)
        Me._TimerStatus_1.Name = "_TimerStatus_1"
        Me._TimerStatus_1.Size = New System.Drawing.Size(19, 20)
        Me._TimerStatus_1.TabIndex = 5
        Me._TimerStatus_1.Text = "--"
        '
        '_TimerStatus_2
        '
        Me._TimerStatus_2.AutoSize = True
        Me._TimerStatus_2.BackColor = System.Drawing.Color.Lime
        Me._TimerStatus_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerStatus.SetIndex(Me._TimerStatus_2, CType(2, Short))
        Me._TimerStatus_2.Location = New System.Drawing.Point(124, 109)
        Me._TimerStatus_2.Name = "_TimerStatus_2"
        Me._TimerStatus_2.Size = New System.Drawing.Size(19, 20)
        Me._TimerStatus_2.TabIndex = 6
        Me._TimerStatus_2.Text = "--"
        '
        'TimerPopUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(324, 162)
        Me.Controls.Add(Me._TimerStatus_2)
        Me.Controls.Add(Me._TimerStatus_1)
        Me.Controls.Add(Me._TimerStatus_0)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TimerPopUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Timer Alarm"
        Me.TopMost = True
        CType(Me.TimerStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents TimerStatus As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents _TimerStatus_0 As System.Windows.Forms.Label
	Public WithEvents _TimerStatus_1 As System.Windows.Forms.Label
	Public WithEvents _TimerStatus_2 As System.Windows.Forms.Label
#End Region 
End Class
