<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LBProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LBProperties))
        Me.Props = New System.Windows.Forms.TextBox()
        Me.CompProps = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SysProps = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Props
        '
        Me.Props.BackColor = System.Drawing.Color.Beige
        Me.Props.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Props.Location = New System.Drawing.Point(8, 36)
        Me.Props.Multiline = True
        Me.Props.Name = "Props"
        Me.Props.ReadOnly = True
        Me.Props.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Props.Size = New System.Drawing.Size(759, 339)
        Me.Props.TabIndex = 0
        Me.Props.WordWrap = False
        '
        'CompProps
        '
        Me.CompProps.BackColor = System.Drawing.Color.PapayaWhip
        Me.CompProps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompProps.FormattingEnabled = True
        Me.CompProps.Location = New System.Drawing.Point(100, 7)
        Me.CompProps.Name = "CompProps"
        Me.CompProps.Size = New System.Drawing.Size(339, 28)
        Me.CompProps.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.139131!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "System Info:"
        '
        'SysProps
        '
        Me.SysProps.BackColor = System.Drawing.Color.PapayaWhip
        Me.SysProps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SysProps.FormattingEnabled = True
        Me.SysProps.Location = New System.Drawing.Point(445, 7)
        Me.SysProps.Name = "SysProps"
        Me.SysProps.Size = New System.Drawing.Size(322, 28)
        Me.SysProps.TabIndex = 3
        '
        'LBProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 379)
        Me.Controls.Add(Me.SysProps)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CompProps)
        Me.Controls.Add(Me.Props)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "LBProperties"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Properties"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Props As System.Windows.Forms.TextBox
    Friend WithEvents CompProps As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SysProps As System.Windows.Forms.ComboBox
End Class
