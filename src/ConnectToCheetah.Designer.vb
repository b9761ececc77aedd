<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectToCheetah
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Hide()
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form. 
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConnectToCheetah))
        Me.ServerName = New System.Windows.Forms.TextBox()
        Me.ConnectBtn = New System.Windows.Forms.Button()
        Me.DisconnectBtn = New System.Windows.Forms.Button()
        Me.IPconfirmBtn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DismissBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ServerName
        '
        Me.ServerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerName.Location = New System.Drawing.Point(8, 23)
        Me.ServerName.Name = "ServerName"
        Me.ServerName.Size = New System.Drawing.Size(375, 24)
        Me.ServerName.TabIndex = 0
        Me.ServerName.Text = "localhost"
        '
        'ConnectBtn
        '
        Me.ConnectBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ConnectBtn.Location = New System.Drawing.Point(8, 52)
        Me.ConnectBtn.Name = "ConnectBtn"
        Me.ConnectBtn.Size = New System.Drawing.Size(76, 31)
        Me.ConnectBtn.TabIndex = 1
        Me.ConnectBtn.Text = "Connect"
        Me.ConnectBtn.UseVisualStyleBackColor = False
        '
        'DisconnectBtn
        '
        Me.DisconnectBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DisconnectBtn.Location = New System.Drawing.Point(90, 53)
        Me.DisconnectBtn.Name = "DisconnectBtn"
        Me.DisconnectBtn.Size = New System.Drawing.Size(79, 31)
        Me.DisconnectBtn.TabIndex = 2
        Me.DisconnectBtn.Text = "Disconnect"
        Me.DisconnectBtn.UseVisualStyleBackColor = False
        '
        'IPconfirmBtn
        '
        Me.IPconfirmBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IPconfirmBtn.Location = New System.Drawing.Point(175, 54)
        Me.IPconfirmBtn.Name = "IPconfirmBtn"
        Me.IPconfirmBtn.Size = New System.Drawing.Size(79, 30)
        Me.IPconfirmBtn.TabIndex = 3
        Me.IPconfirmBtn.Text = "Confirm "
        Me.IPconfirmBtn.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(261, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name or IP address of the computer running Cheetah:"
        '
        'DismissBtn
        '
        Me.DismissBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DismissBtn.Location = New System.Drawing.Point(304, 54)
        Me.DismissBtn.Name = "DismissBtn"
        Me.DismissBtn.Size = New System.Drawing.Size(79, 30)
        Me.DismissBtn.TabIndex = 5
        Me.DismissBtn.Text = "Dismiss"
        Me.DismissBtn.UseVisualStyleBackColor = False
        '
        'ConnectToCheetah
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(395, 91)
        Me.Controls.Add(Me.DismissBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.IPconfirmBtn)
        Me.Controls.Add(Me.DisconnectBtn)
        Me.Controls.Add(Me.ConnectBtn)
        Me.Controls.Add(Me.ServerName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConnectToCheetah"
        Me.Text = "Labbook: Connect To Cheetah"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ServerName As System.Windows.Forms.TextBox
    Friend WithEvents ConnectBtn As System.Windows.Forms.Button
    Friend WithEvents DisconnectBtn As System.Windows.Forms.Button
    Friend WithEvents IPconfirmBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DismissBtn As System.Windows.Forms.Button
End Class
