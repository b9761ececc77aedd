' Holds the control fields of the RecordingSession form, along with its constructor and its
' disposal. The constructor calls the base Form constructor and then InitializeComponent. The
' Dispose override releases the components container only on an explicit dispose, then hands off
' to the base Form.
Imports System.Windows.Forms

Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public WithEvents FileNew As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LBFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LBFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolsIncludeClip As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Tools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Public WithEvents _User_9 As System.Windows.Forms.Button
    Public WithEvents _User_8 As System.Windows.Forms.Button
    Public WithEvents _User_7 As System.Windows.Forms.Button
    Public WithEvents LTimers As System.Windows.Forms.Button
    Public WithEvents SaveTimer As System.Windows.Forms.Timer
    Public WithEvents ExternalTimer As System.Windows.Forms.Timer
    Public WithEvents _User_6 As System.Windows.Forms.Button
    Public WithEvents _User_5 As System.Windows.Forms.Button
    Public WithEvents _User_4 As System.Windows.Forms.Button
    Public WithEvents _User_3 As System.Windows.Forms.Button
    Public WithEvents _User_2 As System.Windows.Forms.Button
    Public WithEvents _User_1 As System.Windows.Forms.Button
    Public WithEvents _User_0 As System.Windows.Forms.Button
    Public WithEvents ViewCurLinks As System.Windows.Forms.Button
    Public WithEvents ViewNext As System.Windows.Forms.Button
    Public WithEvents ViewPrevious As System.Windows.Forms.Button
    Public WithEvents NoteBookTimer As System.Windows.Forms.Timer
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TimeStampLbl As System.Windows.Forms.Label
    Public WithEvents NbLinksLbl As System.Windows.Forms.Label
    Public WithEvents Title As System.Windows.Forms.Label
    Public WithEvents MoDateLabel As System.Windows.Forms.Label
    Public WithEvents CrDateLabel As System.Windows.Forms.Label
    Public WithEvents RecNB As System.Windows.Forms.Label
    Public WithEvents TimeLabel As System.Windows.Forms.Label
    Public WithEvents User As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray

    ''' <summary>
    ''' Both are String arrays with upper bound 0, so each starts with one element at index 0, and
    ''' that element starts as Nothing.
    ''' </summary>
    Private coltabl(0), fnttabl(0) As String
    Private NextDatePage As Integer = 1

    ''' <summary>
    ''' InitializeComponent has to follow the base constructor, because every control field above
    ''' stays Nothing until it is assigned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the call comes from the finalizer, so managed objects such as
        ' components are skipped then, while MyBase.Dispose runs in both cases.
        If Disposing Then
            ' Guards against components never having been created.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
