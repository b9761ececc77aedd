<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SingleFrameWebCam
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents SBar As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents LinkIt As System.Windows.Forms.CheckBox
    Friend WithEvents WebImCaption As System.Windows.Forms.RichTextBox
    Friend WithEvents AutoName As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    'REMARQUE: la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.SBar = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.LinkIt = New System.Windows.Forms.CheckBox()
        Me.WebImCaption = New System.Windows.Forms.RichTextBox()
        Me.AutoName = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picImage
        '
        Me.picImage.BackColor = System.Drawing.Color.Black
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(11, 31)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(320, 240)
        Me.picImage.TabIndex = 1
        Me.picImage.TabStop = False
        '
        'SBar
        '
        Me.SBar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SBar.Location = New System.Drawing.Point(13, 3)
        Me.SBar.Name = "SBar"
        Me.SBar.Size = New System.Drawing.Size(316, 20)
        Me.SBar.TabIndex = 2
        Me.SBar.Text = "Nothing"
        Me.SBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(12, 335)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(123, 34)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "Save Image"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'LinkIt
        '
        Me.LinkIt.AutoSize = True
        Me.LinkIt.Location = New System.Drawing.Point(216, 333)
        Me.LinkIt.Name = "LinkIt"
        Me.LinkIt.Size = New System.Drawing.Size(110, 17)
        Me.LinkIt.TabIndex = 4
        Me.LinkIt.Text = "Link to LabBook?"
        Me.LinkIt.UseVisualStyleBackColor = True
        '
        'WebImCaption
        '
        Me.WebImCaption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebImCaption.Location = New System.Drawing.Point(11, 292)
        Me.WebImCaption.Name = "WebImCaption"
        Me.WebImCaption.Size = New System.Drawing.Size(320, 37)
        Me.WebImCaption.TabIndex = 5
        Me.WebImCaption.Text = ""
        '
        'AutoName
        '
        Me.AutoName.AutoSize = True
        Me.AutoName.Location = New System.Drawing.Point(216, 357)
        Me.AutoName.Name = "AutoName"
        Me.AutoName.Size = New System.Drawing.Size(82, 17)
        Me.AutoName.TabIndex = 6
        Me.AutoName.Text = "AutoName?"
        Me.AutoName.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 276)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Picture Caption"
        '
        'SingleFrameWebCam
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 377)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AutoName)
        Me.Controls.Add(Me.WebImCaption)
        Me.Controls.Add(Me.LinkIt)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.SBar)
        Me.Controls.Add(Me.picImage)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SingleFrameWebCam"
        Me.Text = "Image Capture"
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
