<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TetHist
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Plot = New System.Windows.Forms.PictureBox()
        Me.DrawAll = New System.Windows.Forms.Button()
        Me.DrawOne = New System.Windows.Forms.Button()
        Me.TetrodeNb = New System.Windows.Forms.NumericUpDown()
        Me.summary = New System.Windows.Forms.Button()
        Me.EventsText = New System.Windows.Forms.TextBox()
        CType(Me.Plot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TetrodeNb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Plot
        '
        Me.Plot.BackColor = System.Drawing.Color.White
        Me.Plot.Location = New System.Drawing.Point(12, 44)
        Me.Plot.Name = "Plot"
        Me.Plot.Size = New System.Drawing.Size(560, 300)
        '
        'DrawAll
        '
        Me.DrawAll.Location = New System.Drawing.Point(12, 10)
        Me.DrawAll.Name = "DrawAll"
        Me.DrawAll.Size = New System.Drawing.Size(110, 26)
        Me.DrawAll.Text = "All Tetrodes"
        '
        'DrawOne
        '
        Me.DrawOne.Location = New System.Drawing.Point(135, 10)
        Me.DrawOne.Name = "DrawOne"
        Me.DrawOne.Size = New System.Drawing.Size(110, 26)
        Me.DrawOne.Text = "One Tetrode:"
        '
        'TetrodeNb
        '
        Me.TetrodeNb.Location = New System.Drawing.Point(250, 13)
        Me.TetrodeNb.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.TetrodeNb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TetrodeNb.Name = "TetrodeNb"
        Me.TetrodeNb.Size = New System.Drawing.Size(50, 20)
        Me.TetrodeNb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'summary
        '
        Me.summary.Location = New System.Drawing.Point(442, 10)
        Me.summary.Name = "summary"
        Me.summary.Size = New System.Drawing.Size(130, 26)
        Me.summary.Text = "Save Daily Summary"
        '
        'EventsText
        '
        Me.EventsText.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.EventsText.Location = New System.Drawing.Point(12, 352)
        Me.EventsText.Multiline = True
        Me.EventsText.Name = "EventsText"
        Me.EventsText.ReadOnly = True
        Me.EventsText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.EventsText.Size = New System.Drawing.Size(560, 110)
        Me.EventsText.WordWrap = False
        '
        'TetHist
        '
        Me.ClientSize = New System.Drawing.Size(584, 474)
        Me.Controls.Add(Me.Plot)
        Me.Controls.Add(Me.DrawAll)
        Me.Controls.Add(Me.DrawOne)
        Me.Controls.Add(Me.TetrodeNb)
        Me.Controls.Add(Me.summary)
        Me.Controls.Add(Me.EventsText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "TetHist"
        Me.Text = "Turning History"
        CType(Me.Plot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TetrodeNb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Plot As System.Windows.Forms.PictureBox
    Friend WithEvents DrawAll As System.Windows.Forms.Button
    Friend WithEvents DrawOne As System.Windows.Forms.Button
    Friend WithEvents TetrodeNb As System.Windows.Forms.NumericUpDown
    Friend WithEvents summary As System.Windows.Forms.Button
    Friend WithEvents EventsText As System.Windows.Forms.TextBox
End Class
