' Declares a Windows Forms window's menu items and polling timer as event sources, plus private
' fields for an untyped object, a timestamp, the screen size and a counter.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonBoxInteractionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms timer raises its Tick event on the UI thread, so handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents ExtDevicePollTimer As System.Windows.Forms.Timer
    Friend WithEvents SingleCameraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DualCameraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TripleCamerasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetBackupLocation As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Declared as Object, so it can hold an instance of any type.
    ''' </summary>
    Private Cheetah As Object
    Private timestamp As Double

    Private WinHeight As Double 'screen height
    Private WinWidth As Double 'screen width

    Private checkPrint As Integer

End Class
