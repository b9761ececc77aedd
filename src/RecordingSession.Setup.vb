Partial Class RecordingSession
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first non-comment line gives the field count. Each following line gives a label text in
    ''' its first field. Fields use indexes 1 to NBFields, and index 0 is left unused.
    ''' </summary>
    Public Sub MakeForm(ByVal FormName As String)
        Const DefSpace As String = "                                   "
        Dim TextString As String = DefSpace
        Dim LbxTCHT As Integer
        Dim K As Integer
        Dim i As Short
        Dim LblTL As Integer
        Dim LblTCLT As Integer
        Dim LblSpace As Integer
        Dim TCHT As Integer
        Const BanSpace As Integer = 5

        ' Any read or parse failure jumps to BldErr. If the count line fails, i is still 0 there.
        On Error GoTo BldErr
        Dim TbxB As Integer
        Dim V1, V2 As Integer
        Dim gx As Graphics
        gx = FormInput.CreateGraphics

        FormInput.Text = "Form: " & FormName

        V1 = 90 'Origin of placement/ size of ban.

        V2 = BanSpace

        ' Lines starting with "#" are skipped, so definition files can carry comments.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FormName)   'This allows to effectively skip comments
            Dim PartCurrRD As String() 'Array to hold each line read
            With MyReader
                .TextFieldType = FileIO.FieldType.Delimited
                .SetDelimiters(",")
                .CommentTokens = New String() {"#"}
                PartCurrRD = .ReadFields() 'Will read fields but Skip all comments.
                NBFields = PartCurrRD(0)      'First value gives dim of arrays
                ReDim Preserve TextArea(NBFields)
                ReDim Preserve Labels(NBFields)
                K = 450    'This is the width of the labbook form

                LblTCLT = V1 'Initial Y coorinate of label.
                For i = 1 To NBFields

                    LblSpace = 0

                    PartCurrRD = .ReadFields() 'This reads the next line from the field, WITHOUT reading comments 
                    TextString = PartCurrRD(0)

                    TextString = i & ".  " & TextString & ":"

                    'Set new textarea in form
                    TextArea(i) = New TextBox
                    Labels(i) = New Label

                    Labels(i).Location = New Point(V2, LblTCLT)
                    Labels(i).Font = New Font("Arial", 12, FontStyle.Bold)
                    Labels(i).TextAlign = ContentAlignment.MiddleLeft
                    ' The label width is the measured text width plus both margins plus 1 pixel,
                    ' converted to Integer.
                    LblSpace = gx.MeasureString(TextString, Labels(i).Font).Width + Labels(i).Margin.Left + Labels(i).Margin.Right + 1
                    'increasing the with by 1 is necessary at 6/32" screen h resolution for display
                    LblTL = gx.MeasureString(TextString, Labels(i).Font).Height 'basic height from the text size
                    Labels(i).Text = TextString
                    Labels(i).Width = LblSpace

                    'Textarea drawn beside label
                    TextArea(i).Location = New Point(LblSpace + V2, LblTCLT)
                    TextArea(i).Font = New Font("Arial", 11, FontStyle.Regular)
                    TextArea(i).Text = ""

                    ' Each text box is as wide as 25 "C" characters in Arial 11.
                    LbxTCHT = 25 * gx.MeasureString("C", TextArea(i).Font).Width 'Textbox width
                    TCHT = gx.MeasureString("C", TextArea(i).Font).Height
                    TextArea(i).Width = LbxTCHT

                    ' The row height is the taller of the label text and the text box text.
                    If TCHT > LblTL Then
                        TbxB = TCHT
                    Else
                        TbxB = LblTL
                    End If

                    ' Rows are spaced 1.5 row heights apart, e.g. a height of 20 moves the next
                    ' row down 30 pixels.
                    LblTCLT = LblTCLT + TbxB * 1.5

                    ' The form width is the largest of 450 and the label width plus 1.1 times the
                    ' box width. For example 150 + 1.1 × 250 = 425 keeps 450.
                    If K < 1.1 * LbxTCHT + LblSpace Then K = 1.1 * LbxTCHT + LblSpace

                    FormInput.Controls.Add(TextArea(i))
                    FormInput.Controls.Add(Labels(i))


                Next i
            End With
        End Using

        ' Leaves two row heights below the last row. With a count of 0 the loop never runs and
        ' TbxB stays 0.
        FormInput.Size = New System.Drawing.Size(K, LblTCLT + TbxB * 2)
        FormInput.Show()
        gx.Dispose()

        Exit Sub

BldErr:
        If Not IsNothing(gx) Then gx.Dispose()
        MsgBox("Error in building the form at or near Form Field: " & i, ErrorMsgBoxStyle)
        ' Clears Form_FileName after a failed build.
        Form_FileName = ""
    End Sub
    Private Sub SetBackupLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetBackupLocation.Click
        Dim StrBackupLoc As String
        Dim StrQst As String
        Dim Rslt As String
        ' Without a notebook file there is nothing to attach a backup location to.
        If NoteBook_FileName = "" Then Exit Sub
        If Not Backup_Location = "" Then
            StrQst = "Change backup Location for this LabBook. Currently: " & System.Environment.NewLine & Backup_Location
        Else
            StrQst = "Enter the backup Location for this LabBook."
        End If
        StrBackupLoc = InputBox(StrQst, "Backup Location")
        ' An empty reply, which is also what Cancel returns, leaves the current location
        ' unchanged.
        If Not StrBackupLoc = "" Then
            ' Defaults to Yes so that an existing directory is accepted without asking.
            Rslt = vbYes
            If My.Computer.FileSystem.DirectoryExists(StrBackupLoc) = False Then
                ' vbOKCancel + vbAbortRetryIgnore adds up to 3, which shows Yes, No and Cancel.
                ' Only Yes stores the location.
                Rslt = MsgBox("This location does not exists. Set anyway?", vbOKCancel + vbAbortRetryIgnore + vbMsgBoxSetForeground, "Please confirm")
            End If
            If Rslt = vbYes Then
                Backup_Location = StrBackupLoc
            End If
        End If
    End Sub
    Private Sub AboutLabbookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutLabbookToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    Private Sub ManualTutorialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualTutorialToolStripMenuItem.Click
        Try
            Call Process.Start(UserPath & "\DemoNotebook.rtf")
        Catch ex As Exception
            MsgBox("Could not access the Tutorial file: " & Err.Description, ErrorMsgBoxStyle)
            Exit Sub
        End Try

    End Sub
    Public Sub CleanExit()
        ' Commits the page on screen first, so that unsaved text counts towards NBRecords and is
        ' written.
        CommitNote()

        ' Saving happens only when there is at least one record or the page differs from the
        ' template, and only once. Later calls skip the save but still close the links below.
        If (NBRecords > 0 Or SessionNote.Text <> PageTemplate) And Not CleanExitDone Then
            If Not (NoteBook_FileName = "") Then
                Call AutoSave_NoteBook()
            Else
                ' A notebook that was never named goes through Save As instead.
                Call SaveAs_Notebook()
            End If
            Call SaveBackup()
            ' The lock file is removed only after the save and the backup.
            If fso.FileExists(NoteBook_FileName & ".Lock") Then
                My.Computer.FileSystem.DeleteFile(NoteBook_FileName & ".Lock")
            End If
            CleanExitDone = True
        End If

        'Disconnect cheetah
        If CheetahOn = True Then
            ConnectToCheetah.DisconnectBtn_Click(Nothing, EventArgs.Empty)
        End If
        If TrackerOn = True Then
            DisconnectFromTrackerToolStripMenuItem_Click(Nothing, EventArgs.Empty)
        End If
        If ExcelOn And (Not oBook Is Nothing) Then
            oBook.Close()
            ' Drops the references so that ExcelOn and the objects stay consistent with each
            ' other.
            oExcel = Nothing : oBook = Nothing : oSheet = Nothing

            ExcelOn = False
        End If
        ' This reminder is shown even when nothing needed saving.
        If Not NoteBook_FileName = "" And RemindToDoBackups Then
            If Not Backup_Location = "" Then
                MsgBox("REMEMBER to do Backups in:" & Chr(13) & Chr(10) & "-> " & Backup_Location & ".", WarningMsgBoxStyle)
            Else
                MsgBox("!!!  REMEMBER to do Backups !!!", WarningMsgBoxStyle)
            End If
        End If

    End Sub
    Public Sub SaveBackup()
        Dim StrLabBookPath As String
        Dim StrTmpName As String
        Dim StrLabBookName As String
        Dim MslctionB As Short
        Dim WasF As System.Windows.Forms.DialogResult
        If AutoTempFile = False Then
            WasF = MessageBox.Show("Do you want to overwrite the Backup NoteBook File?" & System.Environment.NewLine & "--> Respond NO if anything is/went wrong with this labbook.", "Are you sure?", MessageBoxButtons.YesNo)
            If WasF = [Windows].Forms.DialogResult.Yes Then
                StrLabBookPath = NoteBook_FileName
                ' MslctionB is the 1-based position of the last path separator ("\" or the "/" of a
                ' path chosen in a dialog under Mono), or 0 if there is none.
                ' For "C:\Lab\book.lbk" it is 7, giving folder "C:\Lab\", name "book.lbk" and
                ' backup "C:\Lab\Temp_book.lbk".
                MslctionB = InStrRev(Replace(StrLabBookPath, "/", "\"), "\")
                StrLabBookName = Strings.Left(StrLabBookPath, MslctionB)
                ' The backup is written by pointing NoteBook_FileName at the Temp_ name for one
                ' AutoSave_NoteBook call. The real name must be restored straight after, or later
                ' saves go to the backup file.
                NoteBook_FileName = StrLabBookName & "Temp_" & StrLabBookPath.Substring(MslctionB)
                Call AutoSave_NoteBook()
                NoteBook_FileName = StrLabBookPath
            Else
                'Do nothing
            End If
        Else
            ' Timer gives seconds since midnight, so each automatic backup gets its own name, e.g.
            ' "Temp_45296.5_book.lbk", and earlier ones are not overwritten.
            StrTmpName = Microsoft.VisualBasic.Timer
            StrLabBookPath = NoteBook_FileName
            MslctionB = InStrRev(Replace(StrLabBookPath, "/", "\"), "\")
            StrLabBookName = Strings.Left(StrLabBookPath, MslctionB)
            NoteBook_FileName = StrLabBookName & "Temp_" & StrTmpName & "_" & StrLabBookPath.Substring(MslctionB)
            Call AutoSave_NoteBook()
            NoteBook_FileName = StrLabBookPath
        End If
    End Sub

    Public Sub CommitNote()
        ' Key is preset to 50 characters before it is passed for the reply.
        Const NullKey As String = "                                                  "
        Dim Key As String = NullKey
        Dim Dtstr As Double
        Dim TempTitle As String

        'Stream updating if last page and note different from default OR not last page.
        If CurrRecordDisplayed = NBRecords + 1 And SessionNote.Text <> PageTemplate Then
            NBRecords += 1
            If CheetahOn = True Then
                ConnectToCheetah.mNetComClient.SendCommand("-GetTimeStamp", Key)
                ' The first two characters of the reply are dropped and the rest is converted to
                ' Double. A non-numeric reply throws here.
                Dtstr = Key.Substring(2)
            Else
                Dtstr = 0 'Same format as ML tstamp
            End If
            SessionRecords(NBRecords).tstamp = Dtstr
            ' Double quotes are stored as single quotes, so saved notes and titles never contain a
            ' double quote.
            SessionRecords(NBRecords).Notes = Replace(SessionNote.Rtf, Chr(34), "'")
            TempTitle = Replace(TiTleBox.Text.Trim(), vbTab, "")
            If TempTitle Is Nothing Then
                TempTitle = " "
            End If

            SessionRecords(NBRecords).Title = Replace(TempTitle, Chr(34), "'")

            SessionRecords(NBRecords).CreatedDate = Now()
            SessionRecords(NBRecords).ModifiedDate = Now()
            'NEW WAY: the labbook now contains the true record number....
            AnyLBChanges = True
            ' PageEdited marks which pages have changed since loading.
            PageEdited(NBRecords) = True

        ElseIf SessionRecords(CurrRecordDisplayed).Notes <> SessionNote.Rtf Or SessionRecords(CurrRecordDisplayed).Title <> TiTleBox.Text Then
            SessionRecords(CurrRecordDisplayed).Notes = Replace(SessionNote.Rtf, Chr(34), "'")
            SessionRecords(CurrRecordDisplayed).ModifiedDate = Now()
            TempTitle = Replace(TiTleBox.Text.Trim(), vbTab, "")
            If TempTitle Is Nothing Then TempTitle = " "
            SessionRecords(CurrRecordDisplayed).Title = Replace(TempTitle, Chr(34), "'")
            AnyLBChanges = True
            PageEdited(CurrRecordDisplayed) = True
        End If
    End Sub

    ''' <summary>
    ''' Each button line holds text, event string, key, and optionally a sound number, a color name
    ''' and an action. The count must be between 1 and Nmax. User is 0-based while UserBtn is
    ''' 1-based, hence U + 1.
    ''' </summary>
    Public Sub Setup_Buttons(ByRef Nmax)
        Dim LastBtn As Short
        Dim BtnConfigstr As String = ""
        Dim x As String = ""
        Dim y As String = ""
        Dim z As String = ""
        Dim d As Integer = 0
        Dim ColorBtn As String = ""
        Dim Action As String = ""
        Dim U As Short, V As Short

        On Error GoTo BtnConfigerr

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(ButtonConfig_FileName)   'This allows to effectively skip comments
            Dim PartCurrRD As String() 'Array to hold each line read
            With MyReader
                .TextFieldType = FileIO.FieldType.Delimited
                .SetDelimiters(",")
                .CommentTokens = New String() {"#"}

                PartCurrRD = .ReadFields() 'Will read fields but Skip all comments.
                LastBtn = PartCurrRD(0)      'First value gives dim of arrays
                If LastBtn > 0 And LastBtn <= Nmax Then
                    For U = 0 To LastBtn - 1
                        PartCurrRD = .ReadFields() 'Will read fields but Skip all comments.
                        x = PartCurrRD(0)   'Second Value is text to be displayed on user button
                        y = PartCurrRD(1)   'Third play is the event string corresponding to the button
                        z = PartCurrRD(2)   'Forth entry is the numeric Key used to activate button
                        BtnConfigstr = z
                        ' With key "1" and text "Stim" the button reads "1) Stim". An empty key
                        ' shows the text alone.
                        If BtnConfigstr = String.Empty Then User(U).Text = x Else User(U).Text = z & ") " & x

                        d = 0 'Sound number if any
                        If PartCurrRD.Length > 3 Then 'we have a sound associated to this button
                            If PartCurrRD(3) <> String.Empty Then 'This is the sound assign to this Button
                                ' A non-numeric sound number throws and sends the whole setup to
                                ' the default buttons.
                                d = CType(PartCurrRD(3), Int32)
                            End If
                        End If

                        ColorBtn = "LightGray"
                        If PartCurrRD.Length > 4 Then 'there is a color assigned to the button
                            If PartCurrRD(4) <> String.Empty Then 'Color name
                                ColorBtn = PartCurrRD(4)
                            End If
                        End If

                        Action = ""
                        If PartCurrRD.Length > 5 Then 'there is an Action assigned to the button
                            If PartCurrRD(5) <> String.Empty Then 'Action name
                                Action = PartCurrRD(5)
                            End If
                        End If

                        'OK now assigne all configuration attributes to the button
                        User(U).Visible = True
                        ' An unrecognised color name gives a color with all ARGB parts 0, not
                        ' LightGray.
                        User(U).BackColor = System.Drawing.Color.FromName(ColorBtn)
                        UserBtn(U + 1).EventString = y
                        UserBtn(U + 1).Key = z
                        UserBtn(U + 1).Sound = d
                        UserBtn(U + 1).Color = ColorBtn
                        ' A timer of -1 and a zero countdown reset any timer left from an earlier
                        ' configuration.
                        UserBtn(U + 1).Timer = -1
                        UserBtn(U + 1).TimerCntDwnValue = TimeSpan.Zero
                        UserBtn(U + 1).Action = Action
                        If Action = String.Empty Then
                            RecSessionToolTip.SetToolTip(User(U), y) 'TOOLTIP
                        Else
                            RecSessionToolTip.SetToolTip(User(U), y & " (" & Action & ")") 'TOOLTIP
                        End If


                    Next U
                    ' Slots beyond the configured count are hidden and cleared.
                    For V = LastBtn To Nmax - 1
                        User(V).Visible = False
                        User(V).BackColor = System.Drawing.Color.FromName("LightGray")
                        UserBtn(V + 1).EventString = ""
                        UserBtn(V + 1).Key = ""
                        UserBtn(V + 1).Sound = 0
                        UserBtn(V + 1).Color = "LightGray"
                        UserBtn(V + 1).Timer = -1
                        UserBtn(V + 1).TimerCntDwnValue = TimeSpan.Zero
                        RecSessionToolTip.SetToolTip(User(V), "Unassigned") 'TOOLTIP
                        UserBtn(V + 1).Action = ""

                    Next V
                Else
                    'Too many buttons were defined that allowed for the interface
                    MsgBox("Too many user-defined Buttons: " & Nmax & " allowed.", ErrorMsgBoxStyle)

                    ' Leaving the Using block by GoTo still disposes the parser. This path skips
                    ' the error text in the handler.
                    GoTo DefaultBtns
                End If
            End With
        End Using

        Exit Sub
BtnConfigerr:
        MsgBox("Error:" & Err.Description & Environment.NewLine & ButtonConfig_FileName & Environment.NewLine & "->>> Using default button configuration", WarningMsgBoxStyle)
' Any buttons set before an error keep their values, except slots 0 and 1, which are overwritten
' and left visible.
DefaultBtns:
        'Set up the Start and End Buttons.
        User(0).Text = "Start"
        User(0).Visible = True
        UserBtn(1).EventString = "Now Starting"
        UserBtn(1).Key = "s"
        UserBtn(1).Sound = 0
        UserBtn(1).Color = "LightGray"
        RecSessionToolTip.SetToolTip(User(0), "Start") 'TOOLTIP
        UserBtn(1).Action = ""
        User(1).Text = "End"
        User(1).Visible = True
        UserBtn(2).EventString = "Now Ending"
        UserBtn(2).Key = "e"
        UserBtn(2).Sound = 0
        UserBtn(2).Color = "LightGray"
        RecSessionToolTip.SetToolTip(User(1), "End") 'TOOLTIP
        UserBtn(2).Action = ""
        For U = 2 To Nmax - 1
            User(U).Visible = False
            User(U).BackColor = System.Drawing.Color.FromName("LightGray")
            RecSessionToolTip.SetToolTip(User(U), "Unassigned") 'TOOLTIP
            UserBtn(U + 1).EventString = ""
            UserBtn(U + 1).Key = ""
            UserBtn(U + 1).Color = "LightGray"
            UserBtn(U + 1).Action = ""

        Next U
    End Sub
    ''' <summary>
    ''' Sounds are filled from index 1. Index 0 is not touched here.
    ''' </summary>
    Public Sub Setup_Sounds(ByRef Nmax) ' Sets up sounds for exp
        Dim LastSnd As Short
        Dim U As Short
        Dim T As Integer = 0
        Dim D, O As Integer
        Dim Aline As String = ""

        ' Open file for reading and import (line by line) the data contained.
        On Error GoTo SndConfigerr
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(SoundConfig_FileName)   'This allows to effectively skip comments
            Dim PartCurrRD As String() 'Array to hold each line read
            With MyReader
                .TextFieldType = FileIO.FieldType.Delimited
                .SetDelimiters(",")
                .CommentTokens = New String() {"#"}
                PartCurrRD = .ReadFields() 'Will read fields but Skip all comments.
                LastSnd = PartCurrRD(0)      'First value gives dim of arrays
                ' A count outside 1 to Nmax falls back to the single default beep.
                If LastSnd > 0 And LastSnd <= Nmax Then
                    For U = 0 To LastSnd - 1
                        PartCurrRD = .ReadFields() 'Will read fields but Skip all comments.
                        Sounds(U + 1).Name = PartCurrRD(0) 'U = 0 is the default sound "beep" Do not change!

                        T = PartCurrRD(1)
                        ' Type 1 takes a duration and a frequency, and type 2 takes a file name
                        ' resolved through GetFileLocation.
                        If T = 1 Then
                            Sounds(U + 1).Type = 1  'System Beep
                            D = PartCurrRD(2)
                            O = PartCurrRD(3)
                            Sounds(U + 1).Duration = D
                            Sounds(U + 1).Frequency = O
                        ElseIf T = 2 Then
                            Sounds(U + 1).Type = 2  'A sound file is specified
                            Aline = PartCurrRD(2)
                            ' Get full stpecified path for sound file
                            Sounds(U + 1).FileName = GetFileLocation(Aline, False)
                        ElseIf T = 3 Then ' MIDI sound
                            Sounds(U + 1).Type = 3
                            Aline = PartCurrRD(2)
                            ' no check for MIDI file for now, deal with it later!
                        Else
                            Sounds(U + 1).Type = 0
                            Sounds(U + 1).Duration = -1
                            Sounds(U + 1).Frequency = -1
                            Sounds(U + 1).Name = "Unknown"
                        End If
                    Next U
                    For U = LastSnd To Nmax - 1
                        Sounds(U + 1).Type = 0
                        Sounds(U + 1).Duration = -1
                        Sounds(U + 1).Frequency = -1
                        Sounds(U + 1).Name = "Unassigned"
                    Next U
                Else
                    'Too many sounds were defined that allowed for the interface
                    MsgBox("Too many Sounds: " & Nmax & " allowed.", ErrorMsgBoxStyle)
                    GoTo DefaultSnds
                End If
            End With
        End Using
        Exit Sub

SndConfigerr:
        MsgBox("Error:" & Err.Description & Environment.NewLine & SoundConfig_FileName & Environment.NewLine & "->>> Using default sounds configuration ", WarningMsgBoxStyle)
DefaultSnds:
        Sounds(1).Type = 1 'Default Beeping Sound
        Sounds(1).Duration = 200
        Sounds(1).Frequency = 600
        Sounds(1).Name = "beep"
        ' Slots 2 to Nmax become Unassigned. Slot 1 keeps the beep set above.
        For U = 1 To Nmax - 1
            Sounds(U + 1).Type = 0
            Sounds(U + 1).Duration = -1
            Sounds(U + 1).Frequency = -1
            Sounds(U + 1).Name = "Unassigned"
        Next U

    End Sub
    'Announcements-----------------
    Public Sub Show_Announce(ByVal FileName As String)
        Dim Msg As String = ""
        Dim Changed As Boolean = True
        Dim found As Integer
        Dim f As Date
        Dim l As Date
        Try
            If FileName <> String.Empty And DoAnnouncements Then
                'First check if the Current file Name is in the list
                found = AnnFileList.FileNameIndex(FileName)
                ' A zero index counts as not found, so the file is treated as new.
                If found Then
                    l = IO.File.GetLastWriteTime(FileName)
                    f = AnnFileList.GetDate(found)
                    ' An unchanged last-write time means this announcement was already seen and is
                    ' not shown again.
                    If f = l Then
                        'no change detected no need to display
                        Changed = False
                    Else
                        'The file has been modified, we remove it and treat it as a new file
                        'Remove file name form the list,
                        'So that next time we find it, it-it will be considered as a new file
                        AnnFileList.Remove(FileName)
                    End If
                    'If Date matches, the change is not considered otherwise it is
                End If
                If Changed Then
                    Using SR As New IO.StreamReader(FileName)
                        Msg = SR.ReadToEnd()
                    End Using
                    Announce.TheText.Text = Msg
                    Announce.Show()
                End If
            End If

        Catch E As Exception
            MsgBox("Error Showing Announcement:" & FileName & Environment.NewLine & E.Message, ErrorMsgBoxStyle)
        End Try
    End Sub

    Private Sub UpdateTitleBar(Optional ByVal S As String = "")
        If NoteBook_FileName = "" Then
            Text = "Warning.... No Lab Book Loaded or Saved...."
        Else
            Text = "LabBook: ..." & StripFileName(NoteBook_FileName, 3)
            Title.Text = "..." & StripFileName(NoteBook_FileName, 3)
            'update the toolTip with full path name
            RecSessionToolTip.SetToolTip(Title, "Currently using: " & NoteBook_FileName)
        End If


        If CurrentPageTemplateFile <> "" Then
            Text = Text & " : Template " & StripFileName(CurrentPageTemplateFile, 1)
        End If

        ' The caller's suffix always goes last, after the template name.
        Text = Text & S
    End Sub

    Public Sub DisplayRecord(ByRef Rec As Short)
        Dim K As Short

        ' A record number of 0 or less leaves the page unchanged.
        If Rec > 0 Then

            ' Notes that start with "{\rtf" and are longer than 5 characters load as RTF. Anything
            ' else, including exactly "{\rtf", loads as plain text.
            If SessionRecords(Rec).Notes.Length > 5 Then
                If SessionRecords(Rec).Notes.Substring(0, 5) = "{\rtf" Then
                    SessionNote.Rtf = SessionRecords(Rec).Notes
                Else
                    SessionNote.Text = SessionRecords(Rec).Notes
                End If
            Else
                SessionNote.Text = SessionRecords(Rec).Notes
            End If
            TiTleBox.Text = SessionRecords(Rec).Title
            SetNormalTitleFont()
            ' This shows CurrRecordDisplayed, not Rec, so callers set it first.
            RecNB.Text = CurrRecordDisplayed

            CrDateLabel.Text = SessionRecords(Rec).CreatedDate
            MoDateLabel.Text = SessionRecords(Rec).ModifiedDate

            K = SessionRecords(Rec).NLINKS
            NbLinksLbl.Text = K ' No link number....

        End If
    End Sub
End Class
