''' <summary>
''' Lets the user view, create, open and save one plain-text settings file at a time in EditBox. The
''' kind of file comes from the shared ConfigFileType value, and the current path is held in the
''' shared EditConfig_FileName. Load sets the label and starter Header for that kind and loads any
''' path already set; NewFile, Open and Save As change the path, and closing the form clears it.
''' TextLoaded keeps TextChanged from counting a programmatic load as an edit, while TextEdited
''' marks unsaved changes with a trailing asterisk in the title and drives the discard prompts in
''' Cancel and FormClosing. Save and Load writes the file, then passes its path to the matching
''' RecordingSession routine so the running program picks up the new settings.
''' </summary>
Public Class EditConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the first change after a load and cleared by each save or confirmed discard; while it
    ''' is set, closing the form asks before discarding.
    ''' </summary>
    Dim TextEdited As Boolean
    ''' <summary>
    ''' False while a file is being loaded into EditBox, so EditBox_TextChanged ignores the text
    ''' changes the load itself causes.
    ''' </summary>
    Dim TextLoaded As Boolean

    ''' <summary>
    ''' Text that NewFile writes as the whole content of a new file; OpenConfigBtn_Click also uses
    ''' it as the open dialog's title.
    ''' </summary>
    Dim Header As String

    Private Sub EditConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each kind gets its own label and starter header; kinds 1, 5 and 7 start new files with a
        ' version line, and kinds 2 to 4 start them empty.
        Select Case ConfigFileType
            Case 1  ' LabBook configuration
                MsgLbl.Text = "Editing Main LabBook Configuration Settings"
                Header = "LBVer1.0, " & vbTab & "Do not change this line"
            Case 2 ' Button configuration
                MsgLbl.Text = "Editing Button Configurations"
                Header = ""
            Case 3   ' Sound configuration file
                MsgLbl.Text = "Editing Sound Configurations"
                Header = ""
            Case 4  ' Announcment file
                MsgLbl.Text = "Editing the Announcement File"
                Header = ""
            Case 5  ' Template file
                MsgLbl.Text = "Editing the Template"
                Header = "LBVer1.0" & Environment.NewLine & "# Put below any text that will show up each time a new page is created"
            Case 6  ' Form structure
                MsgLbl.Text = "Editing Database Entry Form"
                Header = "# Write your database fields below. The first line should be the number of fields"

            Case 7 ' Current notebook config
                MsgLbl.Text = "Editing Current NoteBook Configurations"
                Header = "LBVer1.0, " & vbTab & "Do not change this line"

            Case Else
                MsgLbl.Text = "..."
        End Select

        ' The box stays disabled until a file is known, so nothing can be typed that has no file
        ' to be saved to.
        EditBox.Enabled = False
        TextEdited = False
        TextLoaded = False
        If EditConfig_FileName <> String.Empty Then
            Me.Text = EditConfig_FileName
            EditBox.Enabled = True
            ' TextLoaded is still False here, so the TextChanged this load fires does not mark the
            ' text as edited.
            EditBox.LoadFile(EditConfig_FileName, RichTextBoxStreamType.PlainText)
            TextLoaded = True
        End If

    End Sub
    ''' <summary>
    ''' Writes the header to disk at once, so the new file exists before any editing, and then makes
    ''' it the current file.
    ''' </summary>
    Private Sub NewFile(ByVal Fname As String)
        EditBox.Text = Header
        EditBox.SaveFile(Fname, RichTextBoxStreamType.PlainText)
        TextEdited = False
        Me.Text = Fname
        EditConfig_FileName = Fname
    End Sub

    ''' <summary>
    ''' Clearing the shared path means the next opening of the form starts with no file unless a
    ''' path is set again first.
    ''' </summary>
    Private Sub EditConfig_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        EditConfig_FileName = String.Empty
    End Sub


    ''' <summary>
    ''' Saves whether or not anything changed; clearing TextEdited before Close stops FormClosing
    ''' from asking about discarding.
    ''' </summary>
    Private Sub SaveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBtn.Click
        If EditConfig_FileName <> String.Empty Then
            EditBox.SaveFile(EditConfig_FileName, RichTextBoxStreamType.PlainText)
            TextEdited = False
            Me.Close()
        End If
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        If TextEdited Then
            Dim Response As DialogResult = MessageBox.Show("Discard all edits?", "Are you sure?", MessageBoxButtons.YesNo)
            If Response = DialogResult.No Then
                Exit Sub
            End If
        End If
        TextEdited = False ' discarding was confirmed, so the close asks no more
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every close, including those started by Save, Cancel and the title bar; the buttons
    ''' clear TextEdited first, so only an unsaved close asks.
    ''' </summary>
    Private Sub Close_click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If TextEdited Then
            Dim Response As DialogResult = MessageBox.Show("Discard all edits?", "Are you sure?", MessageBoxButtons.YesNo)
            If Response = DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub


    Private Sub SaveLoadBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLoadBtn.Click
        If EditConfig_FileName <> String.Empty Then
            EditBox.SaveFile(EditConfig_FileName, RichTextBoxStreamType.PlainText)
            TextEdited = False


            ' Drops the edit marker by resetting the title to the path, e.g. "C:\lab\cfg.txt*"
            ' becomes "C:\lab\cfg.txt".
            If Me.Text.Substring(Me.Text.Length - 1, 1) = "*" Then
                Me.Text = EditConfig_FileName
            End If


            ' Each kind stores the path in its own shared variable before calling its loader, so
            ' later loads use the saved file; kinds 1, 2, 3 and 7 leave the form open for more
            ' edits, while 4, 5 and 6 close it.
            Select Case ConfigFileType
                Case 1  ' LabBook configuration
                    LBConfig_FileName = EditConfig_FileName
                    RecordingSession.ReadConfigFile(EditConfig_FileName)

                Case 2 ' Button configuration
                    ButtonConfig_FileName = EditConfig_FileName
                    RecordingSession.Setup_Buttons(12S)

                Case 3   ' Sound configuration file
                    SoundConfig_FileName = EditConfig_FileName
                    RecordingSession.Setup_Sounds(20S)

                Case 4  ' Announcment file
                    Announce_FileName = EditConfig_FileName
                    RecordingSession.Show_Announce(EditConfig_FileName)
                    Me.Close()

                Case 5 'Template
                    ' A template path that is not yet current is added to TmplList0 and becomes
                    ' the current template before ReadTemplate reads it.
                    If CurrentPageTemplateFile <> EditConfig_FileName Then
                        RecordingSession.TmplList0.Add(EditConfig_FileName)
                        CurrentPageTemplateFile = EditConfig_FileName
                    End If
                    If RecordingSession.ReadTemplate(CurrentPageTemplateFile) Then
                        RecordingSession.TmplList0.Add(CurrentPageTemplateFile)
                    End If

                    Me.Close()

                Case 6 ' Form structure
                    ' When switching to a different form file, an open Excel workbook is saved and
                    ' closed, and its references and flags are cleared before MakeForm builds the
                    ' form from the new file.
                    If Form_FileName <> "" And Form_FileName <> EditConfig_FileName Then
                        If ExcelOn Then
                            oBook.Save()
                            oBook.Close(, , )
                            oExcel = Nothing
                            oBook = Nothing
                            oSheet = Nothing
                            ExcelOn = False
                            out_excel = False
                        End If
                    End If
                    Form_FileName = EditConfig_FileName
                    RecordingSession.MakeForm(EditConfig_FileName)
                    Me.Close()

                Case 7 ' Current NoteBook
                    NoteBookConfig_FileName = EditConfig_FileName
                    RecordingSession.ReadConfigFile(NoteBookConfig_FileName)

            End Select

        End If
    End Sub

    Private Sub EditBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditBox.TextChanged
        ' Only the first change after a load adds the asterisk; later changes find TextEdited
        ' already set, so the title carries at most one "*".
        If Not TextEdited And TextLoaded Then
            TextEdited = True
            Me.Text = Me.Text & "*"
        End If
    End Sub

    ''' <summary>
    ''' Writes the current text under a new name and switches the form to that file; cancelling the
    ''' dialog leaves the file and title unchanged.
    ''' </summary>
    Private Sub SaveAsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsBtn.Click
        Dim NewFname As String

        NewFname = GetNewFname("Enter File Name")
        If NewFname <> String.Empty Then
            EditBox.SaveFile(NewFname, RichTextBoxStreamType.PlainText)
            TextEdited = False
            Me.Text = NewFname
            EditConfig_FileName = NewFname
        End If

    End Sub

    ''' <summary>
    ''' Returns the chosen path, appending ".txt" when ".txt" appears nowhere in the name, e.g.
    ''' "notes" gives "notes.txt" and "a.txt.bak" is kept as is; on Cancel it returns an empty
    ''' string, which each caller treats as doing nothing.
    ''' </summary>
    Private Function GetNewFname(ByVal Title As String) As String
        Dim result As DialogResult
        Dim NewFname As String = String.Empty

        Me.SaveConfigFileDialog.Title = Title
        SaveConfigFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        SaveConfigFileDialog.FileName = ""
        If EditConfig_FileName <> String.Empty Then
            ' Starts in the folder of the current file, taking the text before the last separator
            ' once "/" is counted as "\", e.g. "C:\lab\cfg.txt" gives "C:\lab".
            SaveConfigFileDialog.InitialDirectory = EditConfig_FileName.Substring(0, EditConfig_FileName.Replace("/", "\").LastIndexOf("\"))
        Else
            SaveConfigFileDialog.InitialDirectory = UserPath
        End If
        result = SaveConfigFileDialog.ShowDialog()
        NewFname = SaveConfigFileDialog.FileName
        If result = DialogResult.Cancel Then
            Return String.Empty
        Else
            If Not InStr(NewFname, ".txt") > 0 Then NewFname = NewFname & ".txt" ' Add ".txt" if it's not there.
            Return NewFname
        End If
    End Function


    ''' <summary>
    ''' Uses the kind's label as the dialog title; after NewFile the text counts as loaded, so
    ''' typing marks it edited.
    ''' </summary>
    Private Sub NewFileBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFileBtn.Click
        Dim NewFname As String
        NewFname = GetNewFname(Me.MsgLbl.Text)
        If NewFname <> String.Empty Then
            NewFile(NewFname)
            TextEdited = False
            TextLoaded = True
            EditBox.Enabled = True
        End If
    End Sub

    Private Sub OpenConfigBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenConfigBtn.Click
        Dim result As DialogResult
        Dim Fname As String = String.Empty

        Me.OpenConfigFileDialog.Title = Header
        OpenConfigFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        OpenConfigFileDialog.FileName = ""
        If EditConfig_FileName <> String.Empty Then
            OpenConfigFileDialog.InitialDirectory = EditConfig_FileName.Substring(0, EditConfig_FileName.Replace("/", "\").LastIndexOf("\")) ' "/" is the separator of a path chosen in a dialog under Mono
        Else
            OpenConfigFileDialog.InitialDirectory = UserPath
        End If
        result = OpenConfigFileDialog.ShowDialog()
        Fname = OpenConfigFileDialog.FileName
        If result = DialogResult.Cancel Then Exit Sub

        ' Cleared before LoadFile so the load's TextChanged is not taken as an edit, and set again
        ' once the text is in.
        TextLoaded = False
        EditConfig_FileName = Fname
        Me.Text = EditConfig_FileName
        EditBox.LoadFile(EditConfig_FileName, RichTextBoxStreamType.PlainText)
        TextEdited = False
        TextLoaded = True
        EditBox.Enabled = True
    End Sub
End Class
