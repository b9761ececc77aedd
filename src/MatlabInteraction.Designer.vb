<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatlabInteraction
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
        Me.InpCmd = New System.Windows.Forms.TextBox()
        Me.SendToMatlab = New System.Windows.Forms.Button()
        Me.CmdHist = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExecuteScriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMscriptDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveHistoryDialog = New System.Windows.Forms.SaveFileDialog()
        Me.CopyCmd = New System.Windows.Forms.CheckBox()
        Me.CopyResp = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'InpCmd
        '
        Me.InpCmd.AcceptsReturn = True
        Me.InpCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InpCmd.Location = New System.Drawing.Point(12, 52)
        Me.InpCmd.Name = "InpCmd"
        Me.InpCmd.Size = New System.Drawing.Size(601, 26)
        Me.InpCmd.TabIndex = 0
        Me.InpCmd.WordWrap = False
        '
        'SendToMatlab
        '
        Me.SendToMatlab.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendToMatlab.Location = New System.Drawing.Point(619, 48)
        Me.SendToMatlab.Name = "SendToMatlab"
        Me.SendToMatlab.Size = New System.Drawing.Size(69, 34)
        Me.SendToMatlab.TabIndex = 1
        Me.SendToMatlab.Text = "Send"
        Me.SendToMatlab.UseVisualStyleBackColor = True
        '
        'CmdHist
        '
        Me.CmdHist.BackColor = System.Drawing.Color.Beige
        Me.CmdHist.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdHist.Location = New System.Drawing.Point(15, 107)
        Me.CmdHist.Name = "CmdHist"
        Me.CmdHist.ReadOnly = True
        Me.CmdHist.Size = New System.Drawing.Size(676, 277)
        Me.CmdHist.TabIndex = 2
        Me.CmdHist.Text = ""
        Me.CmdHist.WordWrap = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(700, 25)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearHistoryToolStripMenuItem, Me.ExecuteScriptToolStripMenuItem, Me.SaveHistoryToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(52, 21)
        Me.FileToolStripMenuItem.Text = "Tools"
        '
        'ClearHistoryToolStripMenuItem
        '
        Me.ClearHistoryToolStripMenuItem.Name = "ClearHistoryToolStripMenuItem"
        Me.ClearHistoryToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ClearHistoryToolStripMenuItem.Text = "Clear History"
        '
        'ExecuteScriptToolStripMenuItem
        '
        Me.ExecuteScriptToolStripMenuItem.Name = "ExecuteScriptToolStripMenuItem"
        Me.ExecuteScriptToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ExecuteScriptToolStripMenuItem.Text = "Execute Script ..."
        '
        'SaveHistoryToolStripMenuItem
        '
        Me.SaveHistoryToolStripMenuItem.Name = "SaveHistoryToolStripMenuItem"
        Me.SaveHistoryToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SaveHistoryToolStripMenuItem.Text = "Save History ..."
        '
        'OpenMscriptDialog
        '
        Me.OpenMscriptDialog.FileName = "Open Script"
        '
        'CopyCmd
        '
        Me.CopyCmd.AutoSize = True
        Me.CopyCmd.Location = New System.Drawing.Point(30, 85)
        Me.CopyCmd.Name = "CopyCmd"
        Me.CopyCmd.Size = New System.Drawing.Size(158, 17)
        Me.CopyCmd.TabIndex = 4
        Me.CopyCmd.Text = "Copy Command to LabBook"
        Me.CopyCmd.UseVisualStyleBackColor = True
        '
        'CopyResp
        '
        Me.CopyResp.AutoSize = True
        Me.CopyResp.Location = New System.Drawing.Point(224, 85)
        Me.CopyResp.Name = "CopyResp"
        Me.CopyResp.Size = New System.Drawing.Size(159, 17)
        Me.CopyResp.TabIndex = 5
        Me.CopyResp.Text = "Copy Response to LabBook"
        Me.CopyResp.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Matlab Command"
        '
        'MatlabInteraction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 396)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CopyResp)
        Me.Controls.Add(Me.CopyCmd)
        Me.Controls.Add(Me.CmdHist)
        Me.Controls.Add(Me.SendToMatlab)
        Me.Controls.Add(Me.InpCmd)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MatlabInteraction"
        Me.Text = "Matlab Interaction"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents InpCmd As TextBox
    Friend WithEvents SendToMatlab As Button
    Friend WithEvents CmdHist As RichTextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearHistoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExecuteScriptToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenMscriptDialog As OpenFileDialog
    Friend WithEvents SaveHistoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveHistoryDialog As SaveFileDialog
    Friend WithEvents CopyCmd As CheckBox
    Friend WithEvents CopyResp As CheckBox
    Friend WithEvents Label1 As Label
End Class
