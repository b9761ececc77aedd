<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditConfig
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
        Me.EditBox = New System.Windows.Forms.RichTextBox()
        Me.SaveBtn = New System.Windows.Forms.Button()
        Me.SaveLoadBtn = New System.Windows.Forms.Button()
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.SaveAsBtn = New System.Windows.Forms.Button()
        Me.MsgLbl = New System.Windows.Forms.Label()
        Me.SaveConfigFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.NewFileBtn = New System.Windows.Forms.Button()
        Me.OpenConfigBtn = New System.Windows.Forms.Button()
        Me.OpenConfigFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'EditBox
        '
        Me.EditBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditBox.Location = New System.Drawing.Point(12, 52)
        Me.EditBox.Name = "EditBox"
        Me.EditBox.Size = New System.Drawing.Size(685, 333)
        Me.EditBox.TabIndex = 0
        Me.EditBox.Text = ""
        Me.EditBox.WordWrap = False
        '
        'SaveBtn
        '
        Me.SaveBtn.BackColor = System.Drawing.Color.PeachPuff
        Me.SaveBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveBtn.Location = New System.Drawing.Point(703, 177)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(121, 35)
        Me.SaveBtn.TabIndex = 1
        Me.SaveBtn.Text = "Save && Quit"
        Me.SaveBtn.UseVisualStyleBackColor = False
        '
        'SaveLoadBtn
        '
        Me.SaveLoadBtn.BackColor = System.Drawing.Color.PeachPuff
        Me.SaveLoadBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveLoadBtn.Location = New System.Drawing.Point(703, 272)
        Me.SaveLoadBtn.Name = "SaveLoadBtn"
        Me.SaveLoadBtn.Size = New System.Drawing.Size(121, 35)
        Me.SaveLoadBtn.TabIndex = 2
        Me.SaveLoadBtn.Text = "Save && Load"
        Me.SaveLoadBtn.UseVisualStyleBackColor = False
        '
        'CancelBtn
        '
        Me.CancelBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelBtn.ForeColor = System.Drawing.Color.Crimson
        Me.CancelBtn.Location = New System.Drawing.Point(703, 350)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(121, 35)
        Me.CancelBtn.TabIndex = 3
        Me.CancelBtn.Text = "Cancel"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'SaveAsBtn
        '
        Me.SaveAsBtn.BackColor = System.Drawing.Color.PeachPuff
        Me.SaveAsBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAsBtn.Location = New System.Drawing.Point(703, 224)
        Me.SaveAsBtn.Name = "SaveAsBtn"
        Me.SaveAsBtn.Size = New System.Drawing.Size(121, 35)
        Me.SaveAsBtn.TabIndex = 4
        Me.SaveAsBtn.Text = "Save As..."
        Me.SaveAsBtn.UseVisualStyleBackColor = False
        '
        'MsgLbl
        '
        Me.MsgLbl.AutoSize = True
        Me.MsgLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgLbl.Location = New System.Drawing.Point(12, 15)
        Me.MsgLbl.Name = "MsgLbl"
        Me.MsgLbl.Size = New System.Drawing.Size(92, 20)
        Me.MsgLbl.TabIndex = 5
        Me.MsgLbl.Text = "<Message>"
        '
        'NewFileBtn
        '
        Me.NewFileBtn.BackColor = System.Drawing.Color.PeachPuff
        Me.NewFileBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewFileBtn.Location = New System.Drawing.Point(703, 52)
        Me.NewFileBtn.Name = "NewFileBtn"
        Me.NewFileBtn.Size = New System.Drawing.Size(121, 35)
        Me.NewFileBtn.TabIndex = 6
        Me.NewFileBtn.Text = "New ..."
        Me.NewFileBtn.UseVisualStyleBackColor = False
        '
        'OpenConfigBtn
        '
        Me.OpenConfigBtn.BackColor = System.Drawing.Color.PeachPuff
        Me.OpenConfigBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenConfigBtn.Location = New System.Drawing.Point(703, 100)
        Me.OpenConfigBtn.Name = "OpenConfigBtn"
        Me.OpenConfigBtn.Size = New System.Drawing.Size(121, 35)
        Me.OpenConfigBtn.TabIndex = 7
        Me.OpenConfigBtn.Text = "Open ..."
        Me.OpenConfigBtn.UseVisualStyleBackColor = False
        '
        'EditConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(831, 397)
        Me.Controls.Add(Me.OpenConfigBtn)
        Me.Controls.Add(Me.NewFileBtn)
        Me.Controls.Add(Me.MsgLbl)
        Me.Controls.Add(Me.SaveAsBtn)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.SaveLoadBtn)
        Me.Controls.Add(Me.SaveBtn)
        Me.Controls.Add(Me.EditBox)
        Me.Name = "EditConfig"
        Me.Text = "EditConfig"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EditBox As System.Windows.Forms.RichTextBox
    Friend WithEvents SaveBtn As System.Windows.Forms.Button
    Friend WithEvents SaveLoadBtn As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents SaveAsBtn As System.Windows.Forms.Button
    Friend WithEvents MsgLbl As System.Windows.Forms.Label
    Friend WithEvents SaveConfigFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents NewFileBtn As System.Windows.Forms.Button
    Friend WithEvents OpenConfigBtn As System.Windows.Forms.Button
    Friend WithEvents OpenConfigFileDialog As System.Windows.Forms.OpenFileDialog
End Class
