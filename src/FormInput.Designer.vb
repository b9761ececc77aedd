<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInput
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
        Me.AButton = New System.Windows.Forms.Button()
        Me.CButton = New System.Windows.Forms.Button()
        Me.RecInLabBook = New System.Windows.Forms.CheckBox()
        Me.SaveToFile = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ExcelSave = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AButton
        '
        Me.AButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AButton.Location = New System.Drawing.Point(10, 12)
        Me.AButton.Name = "AButton"
        Me.AButton.Size = New System.Drawing.Size(75, 23)
        Me.AButton.TabIndex = 0
        Me.AButton.Text = "Accept"
        Me.AButton.UseVisualStyleBackColor = False
        '
        'CButton
        '
        Me.CButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CButton.Location = New System.Drawing.Point(10, 41)
        Me.CButton.Name = "CButton"
        Me.CButton.Size = New System.Drawing.Size(75, 23)
        Me.CButton.TabIndex = 1
        Me.CButton.Text = "Cancel"
        Me.CButton.UseVisualStyleBackColor = False
        '
        'RecInLabBook
        '
        Me.RecInLabBook.AutoSize = True
        Me.RecInLabBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecInLabBook.Location = New System.Drawing.Point(13, 27)
        Me.RecInLabBook.Name = "RecInLabBook"
        Me.RecInLabBook.Size = New System.Drawing.Size(131, 19)
        Me.RecInLabBook.TabIndex = 2
        Me.RecInLabBook.Text = "Record In LabBook"
        Me.RecInLabBook.UseVisualStyleBackColor = True
        '
        'SaveToFile
        '
        Me.SaveToFile.AutoSize = True
        Me.SaveToFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveToFile.Location = New System.Drawing.Point(147, 27)
        Me.SaveToFile.Name = "SaveToFile"
        Me.SaveToFile.Size = New System.Drawing.Size(118, 19)
        Me.SaveToFile.TabIndex = 3
        Me.SaveToFile.Text = "Save to Data File"
        Me.SaveToFile.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Output Options"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ExcelSave)
        Me.Panel1.Controls.Add(Me.SaveToFile)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.RecInLabBook)
        Me.Panel1.Location = New System.Drawing.Point(92, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(309, 52)
        Me.Panel1.TabIndex = 5
        '
        'ExcelSave
        '
        Me.ExcelSave.AutoSize = True
        Me.ExcelSave.Location = New System.Drawing.Point(147, 4)
        Me.ExcelSave.Name = "ExcelSave"
        Me.ExcelSave.Size = New System.Drawing.Size(157, 17)
        Me.ExcelSave.TabIndex = 5
        Me.ExcelSave.Text = "Save to Excel SpreadSheet"
        Me.ExcelSave.UseVisualStyleBackColor = True
        '
        'FormInput
        '
        Me.AcceptButton = Me.AButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CButton
        Me.ClientSize = New System.Drawing.Size(434, 266)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CButton)
        Me.Controls.Add(Me.AButton)
        Me.MaximizeBox = False
        Me.Name = "FormInput"
        Me.ShowIcon = False
        Me.Text = "Input Form"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AButton As Button
    Friend WithEvents CButton As Button
    Friend WithEvents RecInLabBook As CheckBox
    Friend WithEvents SaveToFile As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ExcelSave As CheckBox
End Class
