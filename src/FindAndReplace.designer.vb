<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindAndReplace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FindAndReplace))
        Me.FindBox = New System.Windows.Forms.TextBox()
        Me.ReplaceBox = New System.Windows.Forms.TextBox()
        Me.CaseSensitive = New System.Windows.Forms.CheckBox()
        Me.CurPage = New System.Windows.Forms.RadioButton()
        Me.EntireLabBook = New System.Windows.Forms.RadioButton()
        Me.FindNext = New System.Windows.Forms.Button()
        Me.Replace = New System.Windows.Forms.Button()
        Me.ReplaceAll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.WholeWord = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FindBox
        '
        Me.FindBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindBox.Location = New System.Drawing.Point(15, 25)
        Me.FindBox.Name = "FindBox"
        Me.FindBox.Size = New System.Drawing.Size(280, 22)
        Me.FindBox.TabIndex = 0
        '
        'ReplaceBox
        '
        Me.ReplaceBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReplaceBox.Location = New System.Drawing.Point(15, 68)
        Me.ReplaceBox.Name = "ReplaceBox"
        Me.ReplaceBox.Size = New System.Drawing.Size(280, 22)
        Me.ReplaceBox.TabIndex = 1
        '
        'CaseSensitive
        '
        Me.CaseSensitive.AutoSize = True
        Me.CaseSensitive.Location = New System.Drawing.Point(4, 17)
        Me.CaseSensitive.Name = "CaseSensitive"
        Me.CaseSensitive.Size = New System.Drawing.Size(102, 17)
        Me.CaseSensitive.TabIndex = 2
        Me.CaseSensitive.Text = "Case Sensitive?"
        Me.CaseSensitive.UseVisualStyleBackColor = True
        '
        'CurPage
        '
        Me.CurPage.AutoSize = True
        Me.CurPage.Location = New System.Drawing.Point(6, 16)
        Me.CurPage.Name = "CurPage"
        Me.CurPage.Size = New System.Drawing.Size(87, 17)
        Me.CurPage.TabIndex = 3
        Me.CurPage.TabStop = True
        Me.CurPage.Text = "Current Page"
        Me.CurPage.UseVisualStyleBackColor = True
        '
        'EntireLabBook
        '
        Me.EntireLabBook.AutoSize = True
        Me.EntireLabBook.Location = New System.Drawing.Point(6, 36)
        Me.EntireLabBook.Name = "EntireLabBook"
        Me.EntireLabBook.Size = New System.Drawing.Size(98, 17)
        Me.EntireLabBook.TabIndex = 4
        Me.EntireLabBook.TabStop = True
        Me.EntireLabBook.Text = "Entire LabBook"
        Me.EntireLabBook.UseVisualStyleBackColor = True
        '
        'FindNext
        '
        Me.FindNext.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FindNext.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindNext.Location = New System.Drawing.Point(318, 25)
        Me.FindNext.Name = "FindNext"
        Me.FindNext.Size = New System.Drawing.Size(75, 23)
        Me.FindNext.TabIndex = 5
        Me.FindNext.Text = "Find Next"
        Me.FindNext.UseVisualStyleBackColor = False
        '
        'Replace
        '
        Me.Replace.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Replace.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Replace.Location = New System.Drawing.Point(318, 68)
        Me.Replace.Name = "Replace"
        Me.Replace.Size = New System.Drawing.Size(75, 23)
        Me.Replace.TabIndex = 6
        Me.Replace.Text = "Replace"
        Me.Replace.UseVisualStyleBackColor = False
        '
        'ReplaceAll
        '
        Me.ReplaceAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ReplaceAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReplaceAll.Location = New System.Drawing.Point(309, 129)
        Me.ReplaceAll.Name = "ReplaceAll"
        Me.ReplaceAll.Size = New System.Drawing.Size(84, 23)
        Me.ReplaceAll.TabIndex = 7
        Me.ReplaceAll.Text = "Replace All"
        Me.ReplaceAll.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Find:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Replace with:"
        '
        'WholeWord
        '
        Me.WholeWord.AutoSize = True
        Me.WholeWord.Location = New System.Drawing.Point(4, 37)
        Me.WholeWord.Name = "WholeWord"
        Me.WholeWord.Size = New System.Drawing.Size(92, 17)
        Me.WholeWord.TabIndex = 10
        Me.WholeWord.Text = "Whole Word?"
        Me.WholeWord.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.WholeWord)
        Me.GroupBox1.Controls.Add(Me.CaseSensitive)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(110, 60)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Options"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.CurPage)
        Me.GroupBox2.Controls.Add(Me.EntireLabBook)
        Me.GroupBox2.Location = New System.Drawing.Point(185, 99)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(110, 60)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Where to Search"
        '
        'FindAndReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(402, 165)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ReplaceAll)
        Me.Controls.Add(Me.Replace)
        Me.Controls.Add(Me.FindNext)
        Me.Controls.Add(Me.ReplaceBox)
        Me.Controls.Add(Me.FindBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FindAndReplace"
        Me.Text = "Find and Replace"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindBox As System.Windows.Forms.TextBox
    Friend WithEvents ReplaceBox As System.Windows.Forms.TextBox
    Friend WithEvents CaseSensitive As System.Windows.Forms.CheckBox
    Friend WithEvents CurPage As System.Windows.Forms.RadioButton
    Friend WithEvents EntireLabBook As System.Windows.Forms.RadioButton
    Friend WithEvents FindNext As System.Windows.Forms.Button
    Friend WithEvents Replace As System.Windows.Forms.Button
    Friend WithEvents ReplaceAll As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents WholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
