<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWebCam
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents topMenu As System.Windows.Forms.MainMenu
    Friend WithEvents tmrUpdate As System.Windows.Forms.Timer
    Friend WithEvents sBar As System.Windows.Forms.Label
    Friend WithEvents StartRec As System.Windows.Forms.Button
    Friend WithEvents StopRec As System.Windows.Forms.Button
    Friend WithEvents RecStatus As System.Windows.Forms.Label
    Friend WithEvents SaveMovieDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CompressorList As System.Windows.Forms.ListBox
    Friend WithEvents HalfSize As System.Windows.Forms.CheckBox
    Friend WithEvents HalfSpeed As System.Windows.Forms.CheckBox
    Friend WithEvents CameraList As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TstampLabel As System.Windows.Forms.Label
    Friend WithEvents cmdViewStill As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWebCam))
        Me.topMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.tmrUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.sBar = New System.Windows.Forms.Label()
        Me.cmdViewStill = New System.Windows.Forms.Button()
        Me.StartRec = New System.Windows.Forms.Button()
        Me.StopRec = New System.Windows.Forms.Button()
        Me.RecStatus = New System.Windows.Forms.Label()
        Me.SaveMovieDialog = New System.Windows.Forms.SaveFileDialog()
        Me.CompressorList = New System.Windows.Forms.ListBox()
        Me.HalfSize = New System.Windows.Forms.CheckBox()
        Me.HalfSpeed = New System.Windows.Forms.CheckBox()
        Me.CameraList = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TstampLabel = New System.Windows.Forms.Label()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'topMenu
        '
        Me.topMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "Exit"
        '
        'tmrUpdate
        '
        Me.tmrUpdate.Enabled = True
        Me.tmrUpdate.Interval = 500
        '
        'sBar
        '
        Me.sBar.Location = New System.Drawing.Point(197, 42)
        Me.sBar.Name = "sBar"
        Me.sBar.Size = New System.Drawing.Size(188, 24)
        Me.sBar.TabIndex = 1
        Me.sBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdViewStill
        '
        Me.cmdViewStill.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdViewStill.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewStill.Location = New System.Drawing.Point(363, 551)
        Me.cmdViewStill.Name = "cmdViewStill"
        Me.cmdViewStill.Size = New System.Drawing.Size(151, 27)
        Me.cmdViewStill.TabIndex = 2
        Me.cmdViewStill.Text = "Take Picture"
        Me.cmdViewStill.UseVisualStyleBackColor = False
        '
        'StartRec
        '
        Me.StartRec.BackColor = System.Drawing.Color.PeachPuff
        Me.StartRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.StartRec.Location = New System.Drawing.Point(6, 551)
        Me.StartRec.Name = "StartRec"
        Me.StartRec.Size = New System.Drawing.Size(113, 23)
        Me.StartRec.TabIndex = 4
        Me.StartRec.Text = "Start Recording"
        Me.StartRec.UseVisualStyleBackColor = False
        '
        'StopRec
        '
        Me.StopRec.BackColor = System.Drawing.Color.PeachPuff
        Me.StopRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.StopRec.Location = New System.Drawing.Point(540, 551)
        Me.StopRec.Name = "StopRec"
        Me.StopRec.Size = New System.Drawing.Size(106, 23)
        Me.StopRec.TabIndex = 5
        Me.StopRec.Text = "Stop Recording"
        Me.StopRec.UseVisualStyleBackColor = False
        '
        'RecStatus
        '
        Me.RecStatus.AutoSize = True
        Me.RecStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.RecStatus.ForeColor = System.Drawing.Color.OrangeRed
        Me.RecStatus.Location = New System.Drawing.Point(626, 71)
        Me.RecStatus.Name = "RecStatus"
        Me.RecStatus.Size = New System.Drawing.Size(17, 15)
        Me.RecStatus.TabIndex = 6
        Me.RecStatus.Text = "R"
        '
        'CompressorList
        '
        Me.CompressorList.FormattingEnabled = True
        Me.CompressorList.Location = New System.Drawing.Point(392, 20)
        Me.CompressorList.Name = "CompressorList"
        Me.CompressorList.Size = New System.Drawing.Size(249, 30)
        Me.CompressorList.TabIndex = 7
        '
        'HalfSize
        '
        Me.HalfSize.AutoSize = True
        Me.HalfSize.Location = New System.Drawing.Point(169, 555)
        Me.HalfSize.Name = "HalfSize"
        Me.HalfSize.Size = New System.Drawing.Size(68, 17)
        Me.HalfSize.TabIndex = 8
        Me.HalfSize.Text = "Half Size"
        Me.HalfSize.UseVisualStyleBackColor = True
        '
        'HalfSpeed
        '
        Me.HalfSpeed.AutoSize = True
        Me.HalfSpeed.Location = New System.Drawing.Point(253, 556)
        Me.HalfSpeed.Name = "HalfSpeed"
        Me.HalfSpeed.Size = New System.Drawing.Size(79, 17)
        Me.HalfSpeed.TabIndex = 9
        Me.HalfSpeed.Text = "Half Speed"
        Me.HalfSpeed.UseVisualStyleBackColor = True
        '
        'CameraList
        '
        Me.CameraList.FormattingEnabled = True
        Me.CameraList.Location = New System.Drawing.Point(12, 20)
        Me.CameraList.Name = "CameraList"
        Me.CameraList.Size = New System.Drawing.Size(179, 30)
        Me.CameraList.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Cameras Detected"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(390, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Movie Compressors"
        '
        'TstampLabel
        '
        Me.TstampLabel.AutoSize = True
        Me.TstampLabel.BackColor = System.Drawing.Color.Transparent
        Me.TstampLabel.Cursor = System.Windows.Forms.Cursors.No
        Me.TstampLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TstampLabel.ForeColor = System.Drawing.Color.Red
        Me.TstampLabel.Location = New System.Drawing.Point(10, 74)
        Me.TstampLabel.Name = "TstampLabel"
        Me.TstampLabel.Size = New System.Drawing.Size(95, 18)
        Me.TstampLabel.TabIndex = 13
        Me.TstampLabel.Text = "TStampLabel"
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Black
        Me.picOutput.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picOutput.Location = New System.Drawing.Point(6, 69)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(640, 480)
        Me.picOutput.TabIndex = 0
        Me.picOutput.TabStop = False
        '
        'MainWebCam
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 671)
        Me.Controls.Add(Me.TstampLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CameraList)
        Me.Controls.Add(Me.HalfSpeed)
        Me.Controls.Add(Me.HalfSize)
        Me.Controls.Add(Me.CompressorList)
        Me.Controls.Add(Me.RecStatus)
        Me.Controls.Add(Me.StopRec)
        Me.Controls.Add(Me.StartRec)
        Me.Controls.Add(Me.cmdViewStill)
        Me.Controls.Add(Me.sBar)
        Me.Controls.Add(Me.picOutput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.topMenu
        Me.Name = "MainWebCam"
        Me.Text = "LabBook WebCam Previewer"
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
