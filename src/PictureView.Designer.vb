<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PictureView
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents PicCancel As System.Windows.Forms.Button
	Public WithEvents Linkit As System.Windows.Forms.Button
	Public WithEvents Im As System.Windows.Forms.PictureBox
	Public WithEvents Pic As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents PicCaption As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicCancel = New System.Windows.Forms.Button()
        Me.Linkit = New System.Windows.Forms.Button()
        Me.Pic = New System.Windows.Forms.Panel()
        Me.Im = New System.Windows.Forms.PictureBox()
        Me.PicCaption = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PicFormats = New System.Windows.Forms.ComboBox()
        Me.Pic.SuspendLayout()
        CType(Me.Im, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicCancel
        '
        Me.PicCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PicCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicCancel.Location = New System.Drawing.Point(610, 520)
        Me.PicCancel.Name = "PicCancel"
        Me.PicCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicCancel.Size = New System.Drawing.Size(73, 25)
        Me.PicCancel.TabIndex = 4
        Me.PicCancel.Text = "Cancel"
        Me.PicCancel.UseVisualStyleBackColor = False
        '
        'Linkit
        '
        Me.Linkit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Linkit.Cursor = System.Windows.Forms.Cursors.Default
        Me.Linkit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Linkit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Linkit.Location = New System.Drawing.Point(424, 497)
        Me.Linkit.Name = "Linkit"
        Me.Linkit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Linkit.Size = New System.Drawing.Size(121, 43)
        Me.Linkit.TabIndex = 2
        Me.Linkit.Text = "Link to Current LabBook Page"
        Me.Linkit.UseVisualStyleBackColor = False
        '
        'Pic
        '
        Me.Pic.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic.Controls.Add(Me.Im)
        Me.Pic.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic.Location = New System.Drawing.Point(8, 8)
        Me.Pic.Name = "Pic"
        Me.Pic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic.Size = New System.Drawing.Size(681, 481)
        Me.Pic.TabIndex = 1
        Me.Pic.TabStop = True
        '
        'Im
        '
        Me.Im.Cursor = System.Windows.Forms.Cursors.Default
        Me.Im.Location = New System.Drawing.Point(8, 8)
        Me.Im.Name = "Im"
        Me.Im.Size = New System.Drawing.Size(665, 465)
        Me.Im.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Im.TabIndex = 0
        Me.Im.TabStop = False
        '
        'PicCaption
        '
        Me.PicCaption.AcceptsReturn = True
        Me.PicCaption.BackColor = System.Drawing.SystemColors.Window
        Me.PicCaption.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PicCaption.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicCaption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PicCaption.Location = New System.Drawing.Point(8, 520)
        Me.PicCaption.MaxLength = 0
        Me.PicCaption.Multiline = True
        Me.PicCaption.Name = "PicCaption"
        Me.PicCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicCaption.Size = New System.Drawing.Size(393, 49)
        Me.PicCaption.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(43, 503)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Figure Caption/Comments"
        '
        'PicFormats
        '
        Me.PicFormats.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PicFormats.FormattingEnabled = True
        Me.PicFormats.Items.AddRange(New Object() {"Jpeg", "Gif", "Bmp", "Emf"})
        Me.PicFormats.Location = New System.Drawing.Point(424, 544)
        Me.PicFormats.Name = "PicFormats"
        Me.PicFormats.Size = New System.Drawing.Size(121, 26)
        Me.PicFormats.TabIndex = 6
        Me.PicFormats.Text = "Jpeg"
        '
        'PictureView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(698, 577)
        Me.Controls.Add(Me.PicFormats)
        Me.Controls.Add(Me.PicCancel)
        Me.Controls.Add(Me.Linkit)
        Me.Controls.Add(Me.Pic)
        Me.Controls.Add(Me.PicCaption)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "PictureView"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "PictureView"
        Me.Pic.ResumeLayout(False)
        CType(Me.Im, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicFormats As System.Windows.Forms.ComboBox
#End Region 
End Class
