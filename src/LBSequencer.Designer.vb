<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LBSequencer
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LBSequencer))
        Me.SequenceList = New System.Windows.Forms.RichTextBox()
        Me.LoadSeq = New System.Windows.Forms.Button()
        Me.StartSeq = New System.Windows.Forms.Button()
        Me.PauseSeq = New System.Windows.Forms.Button()
        Me.StopSeq = New System.Windows.Forms.Button()
        Me.Titl = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Trialnb = New System.Windows.Forms.Label()
        Me.SeqTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenSeqFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.CmdResponse = New System.Windows.Forms.Label()
        Me.CResponses = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RunNloops = New System.Windows.Forms.RadioButton()
        Me.RunCont = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MaxNloops = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MaxNloops, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SequenceList
        '
        Me.SequenceList.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SequenceList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SequenceList.Location = New System.Drawing.Point(16, 59)
        Me.SequenceList.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SequenceList.Name = "SequenceList"
        Me.SequenceList.ReadOnly = True
        Me.SequenceList.Size = New System.Drawing.Size(613, 306)
        Me.SequenceList.TabIndex = 0
        Me.SequenceList.Text = ""
        Me.SequenceList.WordWrap = False
        '
        'LoadSeq
        '
        Me.LoadSeq.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LoadSeq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadSeq.Location = New System.Drawing.Point(651, 32)
        Me.LoadSeq.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.LoadSeq.Name = "LoadSeq"
        Me.LoadSeq.Size = New System.Drawing.Size(147, 58)
        Me.LoadSeq.TabIndex = 1
        Me.LoadSeq.Text = "Load Sequence"
        Me.LoadSeq.UseVisualStyleBackColor = False
        '
        'StartSeq
        '
        Me.StartSeq.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StartSeq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartSeq.Location = New System.Drawing.Point(675, 113)
        Me.StartSeq.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.StartSeq.Name = "StartSeq"
        Me.StartSeq.Size = New System.Drawing.Size(100, 28)
        Me.StartSeq.TabIndex = 3
        Me.StartSeq.Text = "Start"
        Me.StartSeq.UseVisualStyleBackColor = False
        '
        'PauseSeq
        '
        Me.PauseSeq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PauseSeq.Location = New System.Drawing.Point(675, 159)
        Me.PauseSeq.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PauseSeq.Name = "PauseSeq"
        Me.PauseSeq.Size = New System.Drawing.Size(100, 28)
        Me.PauseSeq.TabIndex = 4
        Me.PauseSeq.Text = "Pause"
        Me.PauseSeq.UseVisualStyleBackColor = True
        '
        'StopSeq
        '
        Me.StopSeq.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StopSeq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopSeq.Location = New System.Drawing.Point(675, 204)
        Me.StopSeq.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.StopSeq.Name = "StopSeq"
        Me.StopSeq.Size = New System.Drawing.Size(100, 28)
        Me.StopSeq.TabIndex = 5
        Me.StopSeq.Text = "Stop"
        Me.StopSeq.UseVisualStyleBackColor = False
        '
        'Titl
        '
        Me.Titl.AutoSize = True
        Me.Titl.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titl.Location = New System.Drawing.Point(116, 12)
        Me.Titl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Titl.Name = "Titl"
        Me.Titl.Size = New System.Drawing.Size(369, 30)
        Me.Titl.TabIndex = 6
        Me.Titl.Text = "LabBook Command Sequencer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(637, 350)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Sequence Number:"
        '
        'Trialnb
        '
        Me.Trialnb.AutoSize = True
        Me.Trialnb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trialnb.Location = New System.Drawing.Point(764, 350)
        Me.Trialnb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Trialnb.Name = "Trialnb"
        Me.Trialnb.Size = New System.Drawing.Size(17, 18)
        Me.Trialnb.TabIndex = 8
        Me.Trialnb.Text = "1"
        '
        'SeqTimer
        '
        Me.SeqTimer.Interval = 1000
        '
        'OpenSeqFileDialog
        '
        Me.OpenSeqFileDialog.FileName = "Enter Sequence File Name Here"
        '
        'CmdResponse
        '
        Me.CmdResponse.AutoSize = True
        Me.CmdResponse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdResponse.Location = New System.Drawing.Point(16, 380)
        Me.CmdResponse.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CmdResponse.Name = "CmdResponse"
        Me.CmdResponse.Size = New System.Drawing.Size(90, 20)
        Me.CmdResponse.TabIndex = 9
        Me.CmdResponse.Text = "Responses"
        '
        'CResponses
        '
        Me.CResponses.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CResponses.DetectUrls = False
        Me.CResponses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CResponses.Location = New System.Drawing.Point(16, 402)
        Me.CResponses.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CResponses.Name = "CResponses"
        Me.CResponses.Size = New System.Drawing.Size(780, 118)
        Me.CResponses.TabIndex = 10
        Me.CResponses.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RunNloops)
        Me.GroupBox1.Controls.Add(Me.RunCont)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.MaxNloops)
        Me.GroupBox1.Location = New System.Drawing.Point(637, 250)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(173, 91)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sequence Control"
        '
        'RunNloops
        '
        Me.RunNloops.AutoSize = True
        Me.RunNloops.Location = New System.Drawing.Point(3, 55)
        Me.RunNloops.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RunNloops.Name = "RunNloops"
        Me.RunNloops.Size = New System.Drawing.Size(52, 21)
        Me.RunNloops.TabIndex = 7
        Me.RunNloops.TabStop = True
        Me.RunNloops.Text = "Run"
        Me.RunNloops.UseVisualStyleBackColor = True
        '
        'RunCont
        '
        Me.RunCont.AutoSize = True
        Me.RunCont.Location = New System.Drawing.Point(3, 27)
        Me.RunCont.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RunCont.Name = "RunCont"
        Me.RunCont.Size = New System.Drawing.Size(137, 21)
        Me.RunCont.TabIndex = 6
        Me.RunCont.TabStop = True
        Me.RunCont.Text = "Run Continuously"
        Me.RunCont.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(120, 58)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "loops"
        '
        'MaxNloops
        '
        Me.MaxNloops.Location = New System.Drawing.Point(61, 55)
        Me.MaxNloops.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaxNloops.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.MaxNloops.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MaxNloops.Name = "MaxNloops"
        Me.MaxNloops.Size = New System.Drawing.Size(55, 22)
        Me.MaxNloops.TabIndex = 4
        Me.MaxNloops.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LBSequencer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 537)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CResponses)
        Me.Controls.Add(Me.CmdResponse)
        Me.Controls.Add(Me.Trialnb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Titl)
        Me.Controls.Add(Me.StopSeq)
        Me.Controls.Add(Me.PauseSeq)
        Me.Controls.Add(Me.StartSeq)
        Me.Controls.Add(Me.LoadSeq)
        Me.Controls.Add(Me.SequenceList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.Name = "LBSequencer"
        Me.Text = "Labbook Sequencer"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.MaxNloops, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SequenceList As System.Windows.Forms.RichTextBox
    Friend WithEvents LoadSeq As System.Windows.Forms.Button
    Friend WithEvents StartSeq As System.Windows.Forms.Button
    Friend WithEvents PauseSeq As System.Windows.Forms.Button
    Friend WithEvents StopSeq As System.Windows.Forms.Button
    Friend WithEvents Titl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Trialnb As System.Windows.Forms.Label
    Friend WithEvents SeqTimer As System.Windows.Forms.Timer
    Friend WithEvents OpenSeqFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmdResponse As System.Windows.Forms.Label
    Friend WithEvents CResponses As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MaxNloops As System.Windows.Forms.NumericUpDown
    Friend WithEvents RunNloops As System.Windows.Forms.RadioButton
    Friend WithEvents RunCont As System.Windows.Forms.RadioButton
End Class
