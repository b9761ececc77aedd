<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Announce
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
        Me.TheText = New System.Windows.Forms.TextBox()
        Me.AckButton = New System.Windows.Forms.Button()
        Me.RemindOnExit = New System.Windows.Forms.CheckBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TheText
        '
        Me.TheText.BackColor = System.Drawing.Color.LightYellow
        Me.TheText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.TheText.Location = New System.Drawing.Point(12, 12)
        Me.TheText.Multiline = True
        Me.TheText.Name = "TheText"
        Me.TheText.ReadOnly = True
        Me.TheText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TheText.Size = New System.Drawing.Size(460, 220)
        '
        'AckButton
        '
        Me.AckButton.Location = New System.Drawing.Point(12, 244)
        Me.AckButton.Name = "AckButton"
        Me.AckButton.Size = New System.Drawing.Size(150, 28)
        Me.AckButton.Text = "Read, don't show again"
        '
        'RemindOnExit
        '
        Me.RemindOnExit.Location = New System.Drawing.Point(175, 248)
        Me.RemindOnExit.Name = "RemindOnExit"
        Me.RemindOnExit.Size = New System.Drawing.Size(180, 22)
        Me.RemindOnExit.Text = "Remind me on exit"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(397, 244)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 28)
        Me.CloseButton.Text = "Close"
        '
        'Announce
        '
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(484, 284)
        Me.Controls.Add(Me.TheText)
        Me.Controls.Add(Me.AckButton)
        Me.Controls.Add(Me.RemindOnExit)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Announce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LabBook Announcement"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TheText As System.Windows.Forms.TextBox
    Friend WithEvents AckButton As System.Windows.Forms.Button
    Friend WithEvents RemindOnExit As System.Windows.Forms.CheckBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
