' A form sends typed commands or script lines to Matlab through DataMngmnt.Matlab.Execute and
' keeps a running transcript. The Send button, which Enter also triggers, and script execution
' both go through DoOne. DoOne timestamps each exchange with RecordingSession.GetTime, optionally
' copies it into RecordingSession.SessionNote, and appends it to CmdHist. A failed call returns
' the string "ERROR", so the typed command stays in place to retry. The history can be cleared or
' saved as plain text.
Imports Microsoft.VisualBasic.FileIO

Public Class MatlabInteraction
    Private Sub MatlabInteraction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InpCmd.Text = ""
        CmdHist.Text = ""
        CopyCmd.Checked = False
        CopyResp.Checked = False
    End Sub

    Private Sub SendToMatlab_Click(sender As Object, e As EventArgs) Handles SendToMatlab.Click
        ' Empty input sends nothing.
        If InpCmd.Text = String.Empty Then Return
        Dim sResp As String = DoOne(InpCmd.Text)
        ' The input box is cleared only when DoOne did not report "ERROR".
        If sResp <> "ERROR" Then InpCmd.Text = ""
    End Sub

    Private Function DoOne(txt As String) As String ' executes a single mac to Matlab Execute, returns response '
        Dim sResp As String
        Dim sTime As String
        Try
            ' The time is taken before Execute, so the ">>" stamp marks when the command was sent;
            ' the response stamp is taken again later.
            sTime = RecordingSession.GetTime(False) + " >> "
            sResp = DataMngmnt.Matlab.Execute(txt)
        Catch
            MsgBox("Error communicating with Matlab" & Environment.NewLine & Err.Description)
            Return "ERROR"
        End Try

        If CopyCmd.Checked = True Then ' Copying to LabBook '
            RecordingSession.SessionNote.AppendText(Environment.NewLine & sTime & txt)
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
        End If

        If CopyResp.Checked = True Then ' Copying to LabBook '
            sTime = RecordingSession.GetTime(False) + " << "
            RecordingSession.SessionNote.AppendText(Environment.NewLine & sTime & sResp)
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
        End If

        ' The command and its response are appended together, with no newline added after the
        ' response.
        CmdHist.AppendText(">> " & txt & Environment.NewLine & sResp)
        ' Moving the caret to the end before ScrollToCaret keeps the newest entry visible.
        CmdHist.SelectionStart = CmdHist.Text.Length
        CmdHist.ScrollToCaret()
        Return sResp
    End Function

    Private Sub ClearHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearHistoryToolStripMenuItem.Click
        CmdHist.Text = ""
    End Sub

    Private Sub ExecuteScriptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExecuteScriptToolStripMenuItem.Click
        Dim sFName As String
        Dim strFields() As String
        Dim dlgRes As DialogResult

        OpenMscriptDialog.Filter = "M Files (*.m)|*.m|All Files (*.*)|*.*"
        OpenMscriptDialog.FileName = ""
        OpenMscriptDialog.Title = " Choose the Script .m file to open"

        dlgRes = OpenMscriptDialog.ShowDialog()
        sFName = OpenMscriptDialog.FileName
        If (dlgRes = DialogResult.Cancel) Then Return

        Using MyReader As New TextFieldParser(sFName)
            MyReader.TextFieldType = FieldType.Delimited
            ' With this unusual delimiter most lines come back whole as field 0, and lines
            ' beginning with "%" are skipped as comments.
            MyReader.SetDelimiters("##,,##")
            MyReader.CommentTokens = {"%"}

            Do While Not MyReader.EndOfData
                strFields = MyReader.ReadFields()
                InpCmd.Text = strFields(0)
                ' The result is ignored, so a failing line shows its message box and the loop goes
                ' on with the next line.
                DoOne(strFields(0))
            Loop
        End Using

    End Sub

    Private Sub SaveHistoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveHistoryToolStripMenuItem.Click
        Dim dlgRes As DialogResult
        Dim sFName As String

        SaveHistoryDialog.Title = "Choose folder and file name"
        SaveHistoryDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        SaveHistoryDialog.FileName = ""

        dlgRes = SaveHistoryDialog.ShowDialog()
        sFName = SaveHistoryDialog.FileName
        If (dlgRes = DialogResult.Cancel) Then Return

        CmdHist.SaveFile(sFName, RichTextBoxStreamType.PlainText)

    End Sub

    Private Sub InpCmd_return(sender As Object, e As KeyEventArgs) Handles InpCmd.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendToMatlab.PerformClick()
            ' Suppressing the key press stops Enter from also reaching the input box.
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
