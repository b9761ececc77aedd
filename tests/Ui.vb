Imports System.Threading

''' <summary>
''' Runs the program's windows on one UI thread, as the program does, with a fresh profile folder
''' of the tests' own. Message boxes that open are answered with their default button and their
''' texts kept in Messages, so a test can read what the program told the user.
''' </summary>
Module Ui
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The file names that the next file dialogs are answered with; with none left a file dialog is cancelled.</summary>
    Public ReadOnly FileAnswers As New Queue(Of String)
    ''' <summary>The buttons (Yes, No...) that the next message boxes are answered with; with none left the default button.</summary>
    Public ReadOnly MessageAnswers As New Queue(Of DialogResult)
    ''' <summary>What the user does in the next modal windows of the program, one action a window.</summary>
    Public ReadOnly DialogActions As New Queue(Of Action(Of Form))
    ''' <summary>A new profile folder, as deep as the program's own (~/.local/share/LabBook).</summary>
    Public ReadOnly Profile As String = IO.Path.Combine(IO.Path.GetTempPath(), "LabBookTests_" & Guid.NewGuid().ToString("N"), ".local", "share", "LabBook")
    ''' <summary>The messages of the main window's first start.</summary>
    Public StartMessages As String
    Private context As SynchronizationContext
    Private started As Boolean

    ''' <summary>Runs f on the UI thread and returns its result.</summary>
    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Start()
        Dim result As T
        Dim failure As Exception = Nothing
        context.Send(Sub()
                         Try
                             result = f()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub, Nothing)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return result
    End Function

    Public Sub Run(ByVal a As Action)
        Run(Function()
                a()
                Return True
            End Function)
    End Sub

    ''' <summary>Lets the UI thread handle its events (timers, paints) for the given time.</summary>
    Public Sub Pump(ByVal ms As Integer)
        Run(Sub()
                Dim until As Date = Now.AddMilliseconds(ms)
                Do While Now < until
                    Application.DoEvents()
                    Thread.Sleep(10)
                Loop
            End Sub)
    End Sub

    ''' <summary>The main window, started once the way the program starts it.</summary>
    Public Function Main() As LabBook.RecordingSession
        Return Run(Function()
                       Dim form As LabBook.RecordingSession = LabBook.My.MyProject.Forms.RecordingSession
                       If Not form.Visible Then
                           form.Show()
                           StartMessages = TakeMessages()
                       End If
                       Return form
                   End Function)
    End Function

    Private Sub Start()
        SyncLock Messages
            If started Then Exit Sub
            started = True
        End SyncLock
        LabBook.DataMngmnt.UserPath = Profile
        LabBook.DataMngmnt.DefaultSearchPath = Profile
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 context = New WindowsFormsSynchronizationContext()
                                 SynchronizationContext.SetSynchronizationContext(context)
                                 Dim closer As New System.Windows.Forms.Timer With {.Interval = 50}
                                 AddHandler closer.Tick, AddressOf CloseMessageBoxes
                                 closer.Start()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
    End Sub

    Private ReadOnly Answered As New HashSet(Of Form)
    Private ReadOnly Seen As New Dictionary(Of Form, Integer)

    ' Each window is answered from the message queue rather than from this tick, so that a window
    ' the answer itself opens (a message box after a file dialog, say) is answered in turn.
    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        Answered.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Answered.Contains(f) Then Continue For
            Dim reply As Action = Answer(f)
            If reply Is Nothing Then Continue For
            Answered.Add(f)
            f.BeginInvoke(New MethodInvoker(Sub() reply()))
        Next
    End Sub

    Private Function Answer(ByVal f As Form) As Action
        If f.GetType().Name = "ThreadExceptionDialog" AndAlso f.Visible Then
            ' An exception no handler caught: kept as a message, and the program goes on.
            SyncLock Messages
                Messages.Add("Unhandled: " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
            End SyncLock
            Return Sub() f.DialogResult = DialogResult.Ignore
        ElseIf f.GetType().Name = "MessageBoxForm" Then
            Dim text As String = String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)) & " " &
                CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f))
            SyncLock Messages
                Messages.Add(f.Text & ": " & text)
            End SyncLock
            Dim wanted As DialogResult = If(MessageAnswers.Count = 0, DialogResult.None, MessageAnswers.Dequeue())
            Dim button As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) wanted <> DialogResult.None AndAlso b.Text.Replace("&", "") = wanted.ToString())
            Return Sub()
                       If button IsNot Nothing Then
                           button.PerformClick()
                       ElseIf f.AcceptButton IsNot Nothing Then
                           f.AcceptButton.PerformClick()
                       Else
                           f.Close()
                       End If
                   End Sub
        ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible Then
            ' A file dialog fills its folder view in the background: it is answered once it has
            ' been open for a few ticks.
            Seen(f) = If(Seen.ContainsKey(f), Seen(f), 0) + 1
            If Seen(f) < 6 Then Return Nothing
            Seen.Remove(f)
            Dim dialog As Object = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
            If Not TypeOf dialog Is FileDialog Then Return Nothing
            Dim field As Func(Of String, Object) = Function(name) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
            If FileAnswers.Count = 0 Then Return Sub() CType(field("cancelButton"), Button).PerformClick()
            Dim file As String = FileAnswers.Dequeue()
            Return Sub()
                       CType(field("fileNameComboBox"), ComboBox).Text = file
                       CType(field("openSaveButton"), Button).PerformClick()
                   End Sub
        ElseIf f.Modal AndAlso f.Visible AndAlso DialogActions.Count > 0 Then
            Dim act As Action(Of Form) = DialogActions.Dequeue()
            Return Sub() act(f)
        End If
        Return Nothing
    End Function

    ''' <summary>Raises a control's event as the user's action does, e.g. Raise(box, "OnKeyDown", keys).</summary>
    Public Sub Raise(ByVal control As Control, ByVal handler As String, ByVal e As EventArgs)
        control.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Types the text into the next input box and accepts it.</summary>
    Public Sub AnswerInput(ByVal text As String)
        DialogActions.Enqueue(Sub(f)
                                  f.Controls.OfType(Of TextBox)().First().Text = text
                                  CType(f.AcceptButton, Button).PerformClick()
                              End Sub)
    End Sub

    ''' <summary>The messages shown since the last call.</summary>
    Public Function TakeMessages() As String
        SyncLock Messages
            Dim all As String = String.Join(vbLf, Messages)
            Messages.Clear()
            Return all
        End SyncLock
    End Function
End Module
