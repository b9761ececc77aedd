' Opens, saves and edits lab notebooks for the recording session form. A notebook is a text file
' of comma-separated fields. It may start with a "Ver1.1" or "Ver1.2" header that names template,
' button, sound, announce and config files, or, in the older layout, start with a bare record
' count. Open_GivenNotebook reads that header and every record into SessionRecords, then writes a
' ".Lock" file beside the notebook. AutoSave_NoteBook writes the same layout back through a
' temporary file, and SaveAs_Notebook picks a new name before calling it. The remaining handlers
' insert or link clipboard images and reload button, sound and form settings.
Option Strict Off
Option Explicit On
Imports MNetCom
Imports System.Threading
Imports System.IO

Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refuses to open while a ".Lock" file sits beside Fname. Otherwise it reads the header, then
    ''' jumps to Read_Data to read the records. NoteBook_FileName is set to Fname only after every
    ''' record has been read; it is left empty on any failure.
    ''' </summary>
    Public Sub Open_GivenNotebook(Fname As String)

        Dim j As Short
        Dim fnum As Short
        Dim i As Short
        Dim pos As Short
        Dim lk As Short
        Dim NLinks As Short
        Dim TS_Number As Double 'used as time record
        Dim CrDate As Date 'used as time record
        Dim Md_Date As Date 'used as time record

        Dim tmp As String = ""
        Dim Tit As String = ""
        Dim hdrdata(15) As String
        Dim Txt_Tit_Lnk As String = ""
        Dim Txt_Cap_Lnk As String = ""
        Dim buf As String = ""
        Dim pcnam As String = ""
        Dim olddta As Boolean
        Dim fnb As String = ""
        Dim stat As String = "Nothing Loaded"

        ' The lock file's first field holds the text that the last successful open wrote, so the
        ' user sees which machine holds the notebook and when it was opened.
        If DataMngmnt.fso.FileExists(Fname + ".Lock") Then
            j = FreeFile()
            FileOpen(j, Fname + ".Lock", OpenMode.Input)
            Input(j, pcnam)
            FileClose(j)
            MsgBox("Cannot Open LabBook: " & pcnam & Environment.NewLine & "Note: You can override by deleting: " & Fname + ".Lock", DataMngmnt.ErrorMsgBoxStyle)
        Else

            olddta = False

            '-----------------------------------------
            '    Open the notebook indicated
            '-----------------------------------------
            fnum = FreeFile()
            ' Only indices 1 to 15 are used, so fields missing from a short Ver1.2 header stay
            ' empty rather than holding old values.
            For i = 1 To 15
                hdrdata(i) = ""
            Next i

            Try
                FileOpen(fnum, Fname, OpenMode.Input)
                'Check the Header
                Input(fnum, buf)
                ' A first field of three or more characters that is not "Ver...", such as an
                ' old-format count of 100, goes on to the numeric test.
                If (buf.Length >= 3 AndAlso buf.Substring(0, 3) = "Ver") Then
                    ' Every "Ver" header clears the current template choice before loading the one
                    ' named in the file.
                    If (buf.Substring(0, 3) = "Ver") Then 'Newest version has specific header + HEADER
                        stat = ""
                        CurrentPageTemplateFile = ""
                        TmplList0.Lastmnu.Checked = False
                        NoTemplateToolStripMenuItem.Checked = True
                        ' The Ver1.1 layout is four fields in a fixed order: template, button
                        ' config, sound config, announce file. A name that GetFileLocation
                        ' resolves to "" is skipped, and the previous button, sound or announce
                        ' setting is kept.
                        If (buf.Substring(3, 3) = "1.1") Then
                            NoteBook_FileName = Fname
                            Input(fnum, fnb) 'Template File Now...
                            CurrentPageTemplateFile = GetFileLocation(fnb, True)
                            If (CurrentPageTemplateFile <> "") Then
                                ReadTemplate(CurrentPageTemplateFile)
                                If (CurrentPageTemplateFile <> "") Then TmplList0.Add(CurrentPageTemplateFile)
                            End If
                            stat = stat & " Template Loaded:" & CurrentPageTemplateFile
                            Input(fnum, fnb) 'ButtonConfig
                            If (GetFileLocation(fnb, True) <> "") Then
                                ButtonConfig_FileName = GetFileLocation(fnb, False)
                                Setup_Buttons(12S)
                            End If
                            stat = stat & " Button Loaded:" & ButtonConfig_FileName
                            Input(fnum, fnb) 'SoundConfig
                            If (GetFileLocation(fnb, True) <> "") Then
                                SoundConfig_FileName = GetFileLocation(fnb, False)
                                Setup_Sounds(20S)
                            End If
                            stat = stat & " Sound Loaded:" & SoundConfig_FileName
                            Input(fnum, fnb) 'AnnounceFile
                            If (GetFileLocation(fnb, True) <> "") Then
                                Announce_FileName = GetFileLocation(fnb, False)
                                Show_Announce(Announce_FileName)
                            End If
                            stat = stat & " Announce Loaded:" & Announce_FileName
                            NoteBook_FileName = ""
                        ElseIf (buf.Substring(3, 3) = "1.2") Then
                            ' The Ver1.2 layout is a count followed by that many fields. Fields 1
                            ' to 6 are template, button, sound, announce, notebook config and
                            ' backup location; any fields past 6 are read but not used.
                            NoteBook_FileName = Fname
                            Input(fnum, NHeaderFields) 'first get number of Fields in Header
                            If (NHeaderFields > 0) Then
                                For i = 1 To NHeaderFields
                                    Input(fnum, hdrdata(i))
                                Next i
                                CurrentPageTemplateFile = GetFileLocation(hdrdata(1), True)
                                If (CurrentPageTemplateFile <> "") Then
                                    ReadTemplate(CurrentPageTemplateFile)
                                    If (CurrentPageTemplateFile <> "") Then TmplList0.Add(CurrentPageTemplateFile)
                                End If
                                stat = stat & " Template Loaded:" & CurrentPageTemplateFile
                                If (GetFileLocation(hdrdata(2), True) <> "") Then
                                    ButtonConfig_FileName = GetFileLocation(hdrdata(2), False)
                                    Setup_Buttons(12S)
                                End If
                                stat = stat & " Button Loaded:" & ButtonConfig_FileName
                                If (GetFileLocation(hdrdata(3), True) <> "") Then
                                    SoundConfig_FileName = GetFileLocation(hdrdata(3), False)
                                    Setup_Sounds(20S)
                                End If
                                stat = stat & " Sound Loaded:" & SoundConfig_FileName
                                If (GetFileLocation(hdrdata(4), True) <> "") Then
                                    Announce_FileName = GetFileLocation(hdrdata(4), False)
                                    Show_Announce(Announce_FileName)
                                End If
                                stat = stat & " Announce Loaded:" & Announce_FileName
                                If (GetFileLocation(hdrdata(5), True) <> "") Then
                                    NoteBookConfig_FileName = GetFileLocation(hdrdata(5), False)
                                    ReadConfigFile(NoteBookConfig_FileName)
                                End If
                                stat = stat & " NoteBook Config file Loaded:" & NoteBookConfig_FileName
                                ' The backup location is stored as written and is not passed
                                ' through GetFileLocation.
                                Backup_Location = hdrdata(6)
                                stat = stat & " NoteBook Backup Location:" & hdrdata(6)
                                ' Fixed at 6 whatever count the file held, so AutoSave_NoteBook
                                ' writes the six-field Ver1.2 header on the next save.
                                NHeaderFields = 6
                                NoteBook_FileName = ""
                            End If
                        End If
                        ' Reached for any "Ver" header, including a version other than 1.1 or 1.2,
                        ' in which case no header fields are read before the record count.
                        Input(fnum, NBRecords)
                        stat = stat & " Nrecords:" & NBRecords
                        ' Versioned files store each record's title as its own field, while the
                        ' old layout has no title field.
                        olddta = True
                        GoTo Read_Data
                    End If
                ElseIf (Val(buf) > 0.0) Then
                    ' Old layout: the first field is the record count itself, e.g. "100" gives 100
                    ' records. A count of zero or a non-numeric field falls through to the format
                    ' error below.
                    NBRecords = Val(buf)
                    olddta = False
                    GoTo Read_Data
                End If

                ' Reached only when the first field is neither a "Ver" header nor a positive
                ' number.
                FileClose(fnum)
                MsgBox("Error... Unrecognized LabBook File Format: " & Fname, DataMngmnt.ErrorMsgBoxStyle)
                NoteBook_FileName = ""
                Exit Sub

            Catch ex As Exception
                FileClose(fnum)
                MsgBox("Error Opening the LabBook File: " & Fname & Environment.NewLine &
                       ex.Message & Environment.NewLine & "Status:" & stat, DataMngmnt.ErrorMsgBoxStyle)
                NoteBook_FileName = ""
            End Try
            ' Keeps the normal flow out of Read_Data, which is entered only by the GoTo jumps
            ' above, with fnum still open.
            Exit Sub

' fnum is still open here, positioned just after the record count.
Read_Data:
            Try
                If (NBRecords > 0) Then

                    ' Each record is read in the order AutoSave_NoteBook writes it: timestamp,
                    ' created date, modified date, title (versioned files only), notes, link
                    ' count, then one title/caption pair per link.
                    SyncLock DataMngmnt.OpenLock
                        'Read in NRecords
                        For i = 1 To NBRecords
                            Input(fnum, TS_Number)
                            Input(fnum, CrDate)
                            Input(fnum, Md_Date)
                            If (olddta) Then
                                Input(fnum, Tit)
                                Input(fnum, tmp)
                            Else
                                Input(fnum, tmp)
                                ' Old-layout records carry no title, so the title is the first
                                ' line of the note, trimmed and with tabs removed. For "Sample A"
                                ' & LF & "rest", pos is 9 and the title becomes "Sample A" plus
                                ' six spaces.
                                pos = InStr(tmp, Chr(10))
                                ' Six spaces are appended so the five-character test below cannot
                                ' run past the end. An empty first line becomes "      ".
                                ' A note of one line, with no line feed, is all title.
                                If pos = 0 Then pos = Len(tmp) + 1
                                Tit = Replace(Strings.Left(tmp, pos - 1).Trim, Chr(9), "") & "      "
                                If (Tit Is Nothing) Then
                                    Tit = " "
                                ElseIf (Tit.Substring(0, 5) = "{\rtf") Then 'ignore title if it is "rtf"...
                                    Tit = " "
                                End If
                                ' Plain text is wrapped in a minimal RTF header with each LF
                                ' turned into "\par" plus LF, so "a" & LF & "b" shows as two
                                ' paragraphs in the rich-text editor.
                                If (Not tmp.StartsWith("{\rtf")) Then 'If tmp is not RTF... convert it!... Assuming it is ascii...
                                    tmp = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil Arial;}{\f1\fnil\fcharset0 Arial;}} " _
                                            & "{\colortbl ;\red0\green0\blue0;} " _
                                            & "\viewkind4\uc1\pard\cf1\f0\fs24\par " _
                                            & tmp.Replace(vbLf, "\par" & vbLf) & "}"
                                End If
                            End If
                            Input(fnum, NLinks)
                            SessionRecords(i).tstamp = TS_Number
                            SessionRecords(i).Notes = tmp
                            SessionRecords(i).Title = Tit
                            SessionRecords(i).CreatedDate = CrDate
                            SessionRecords(i).ModifiedDate = Md_Date
                            SessionRecords(i).NLINKS = NLinks
                            ' Link pairs are read only when the count is between 1 and MAXNBLINKS;
                            ' the Links and LinksCaptions arrays are filled from index 1.
                            If (NLinks > 0 And NLinks <= MAXNBLINKS) Then
                                For lk = 1 To NLinks
                                    Input(fnum, Txt_Tit_Lnk)
                                    Input(fnum, Txt_Cap_Lnk)
                                    SessionRecords(i).Links(lk) = Txt_Tit_Lnk     'link times
                                    SessionRecords(i).LinksCaptions(lk) = Txt_Cap_Lnk   'link figure titles
                                Next lk
                            End If
                            ' Freshly loaded pages start unedited, and AnyLBChanges is cleared
                            ' below for the same reason.
                            DataMngmnt.PageEdited(i) = False
                        Next i
                        ' The last page is shown after loading, e.g. page 12 of a 12-record
                        ' notebook.
                        CurrRecordDisplayed = NBRecords
                        DisplayRecord(CurrRecordDisplayed)
                        AnyLBChanges = False
                    End SyncLock
                Else
                    ' A versioned file with zero records opens with page 1 current.
                    CurrRecordDisplayed = 1
                End If

                FileClose(fnum)
                'relock it
                j = FreeFile()
                ' Output mode overwrites any earlier lock text. WriteLine quotes the string, so
                ' the Input call at the top reads it back as one field.
                FileOpen(j, Fname + ".Lock", OpenMode.Output)
                WriteLine(j, "File used by " & Environment.MachineName & " - Opened on " & Date.Today.ToString("D") & ", at " & GetTime(False))
                FileClose(j)

                NoteBook_FileName = Fname

                UpdateTitleBar("")
                ' Only the tail of the path is shown in the title label; the tooltip holds the
                ' full name.
                Me.Title.Text = "..." & StripFileName(Fname, 3)

                RecSessionToolTip.SetToolTip(Me.Title, "Currently using: " & Fname)

                MruList0.Add(NoteBook_FileName)
                NoteContextMenu_Opening(Nothing, Nothing)
                Exit Sub

            Catch ex As Exception
                FileClose(fnum)
                ' i holds the record being read when the error occurred, so the message points at
                ' the failing page.
                MsgBox("An error occured while reading the LabBook at record: " & i & Environment.NewLine & ex.Message, DataMngmnt.ErrorMsgBoxStyle)
                NoteBook_FileName = ""
                UpdateTitleBar("")
                Me.Title.Text = "...Error..."
                RecSessionToolTip.SetToolTip(Me.Title, "...Error...")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Any record count of zero or more can be saved. The actual write is done by AutoSave_NoteBook
    ''' once NoteBook_FileName holds the new name.
    ''' </summary>
    Public Sub SaveAs_Notebook()
        Dim answer As DialogResult
        Dim nb_fn As String

        On Error GoTo Problem_Saving_Notebook_SaveAs

        If (NBRecords >= 0) Then
            '-----------------------------------------
            '    Save the data into a notebook
            '-----------------------------------------

            SaveFileDialog.Title = "Choose folder and file name"
            SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            SaveFileDialog.FileName = ""

            'Open the File Browser
            answer = SaveFileDialog.ShowDialog()
            nb_fn = SaveFileDialog.FileName

            If (answer = DialogResult.Cancel) Then
                'Canceled by user (assuming cancel button will work while saving... in the middle of a Save...)
                Exit Sub
            Else
                ' Test that "txt" is in the file name
                If (InStr(nb_fn, ".txt") <= 0) Then
                    ' InStr finds ".txt" anywhere in the name, so "run.txt.old" is kept as typed
                    ' while "run" becomes "run.txt".
                    NoteBook_FileName = nb_fn & ".txt"
                Else
                    NoteBook_FileName = nb_fn
                End If
                'If File does exists already then rename and try again!...
                If (System.IO.File.Exists(NoteBook_FileName)) Then
                    ' Existing files are never overwritten here. NoteBook_FileName is cleared, so
                    ' later autosaves are skipped until a notebook is named again.
                    MsgBox("File already exists: Choose a different name", MsgBoxStyle.OkOnly)
                    NoteBook_FileName = ""
                    Exit Sub
                End If
                ' With NoteBook_FileName now set, this writes the whole notebook to the new file.
                AutoSave_NoteBook()
                Call UpdateTitleBar("")
                MruList0.Add(NoteBook_FileName)
            End If
        Else
            MsgBox("No record to Save!", MsgBoxStyle.OkOnly)
        End If
        Exit Sub

Problem_Saving_Notebook_SaveAs:

        MsgBox("An error occured while saving the LabBook" & Environment.NewLine &
               Err.Description, DataMngmnt.ErrorMsgBoxStyle)

    End Sub

    ''' <summary>
    ''' Writes the whole notebook to a temporary file under DataMngmnt.UserPath, then copies it over
    ''' NoteBook_FileName with overwrite on. The target file is therefore replaced only after the
    ''' full output has been written.
    ''' </summary>
    Public Sub AutoSave_NoteBook()
        Dim j, lk, i As Short
        Dim tempfilename As String

        On Error GoTo Problem_AutoSaving_Notebook
        ' DataMngmnt.AutoSaving blocks a second save from starting while one is running, and it is
        ' reset both on success and in the error handler.
        If (Not DataMngmnt.AutoSaving) Then
            DataMngmnt.AutoSaving = True

            If (NoteBook_FileName <> "") Then

                SyncLock DataMngmnt.SaveLock
                    Thread.BeginCriticalRegion()
                    ' CommitNote runs before any record is written out.
                    CommitNote()

                    tempfilename = DataMngmnt.UserPath & "\tmp_LabBook.txt"
                    j = FreeFile() ' Get unused file number.
                    FileOpen(j, tempfilename, OpenMode.Output) ' Open file for output.
                    'We output the info pertaining to Header
                    If (NHeaderFields > 0) Then
                        ' The header matches what Open_GivenNotebook reads: a "Ver1.2" line with
                        ' count 6 and six fields, or a "Ver1.1" line with four file names when
                        ' NHeaderFields is zero or less.
                        If (NHeaderFields = 6) Then
                            WriteLine(j, "Ver1.2", 6, CurrentPageTemplateFile, ButtonConfig_FileName, SoundConfig_FileName, Announce_FileName, NoteBookConfig_FileName, Backup_Location)
                        End If
                    Else
                        WriteLine(j, "Ver1.1", CurrentPageTemplateFile, ButtonConfig_FileName, SoundConfig_FileName, Announce_FileName)
                    End If

                    ' The record count goes on its own line ahead of the records, as the reader
                    ' expects after the header.
                    WriteLine(j, NBRecords)

                    If (NBRecords > 0) Then
                        For i = 1 To NBRecords ' Process data.
                            ' Title is always written, so a notebook saved here reopens through
                            ' the versioned branch, where the title is read as its own field.
                            WriteLine(j, SessionRecords(i).tstamp,
                                      SessionRecords(i).CreatedDate,
                                      SessionRecords(i).ModifiedDate,
                                      SessionRecords(i).Title,
                                      SessionRecords(i).Notes,
                                      SessionRecords(i).NLINKS)
                            If (SessionRecords(i).NLINKS > 0) Then
                                For lk = 1 To SessionRecords(i).NLINKS
                                    WriteLine(j, SessionRecords(i).Links(lk), SessionRecords(i).LinksCaptions(lk))
                                Next lk
                            End If
                        Next i
                    End If
                    FileClose(j) ' Close file.

                    ' The final True overwrites the existing notebook with the completed temporary
                    ' file.
                    My.Computer.FileSystem.CopyFile(tempfilename, NoteBook_FileName, True)

                    System.Threading.Thread.EndCriticalRegion()
                    AnyLBChanges = False
                End SyncLock
            End If
            ' The colour flips on every save that passes the guard, even when no notebook is
            ' named, giving the user a visible tick.
            If (MainAutoSave.BackColor = Color.Red) Then
                MainAutoSave.BackColor = Color.White
            Else
                MainAutoSave.BackColor = Color.Red
            End If
            DataMngmnt.AutoSaving = False
        Else
            MsgBox("Already Autosaving...", MsgBoxStyle.OkOnly)
        End If
        Exit Sub

Problem_AutoSaving_Notebook:
        ' i reports the page being written when the error occurred; it is 0 if the failure came
        ' before the record loop.
        FileClose(j)

        MsgBox("An error occured while auto-saving the LabBook at or near page " & i &
               Environment.NewLine &
               Err.Description, DataMngmnt.ErrorMsgBoxStyle)

        DataMngmnt.AutoSaving = False

    End Sub

    ''' <summary>
    ''' The include and link items need an image on the clipboard, so they are enabled or disabled
    ''' each time the Tools menu is clicked.
    ''' </summary>
    Private Sub Tools_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Tools.Click
        If (My.Computer.Clipboard.ContainsImage) Then
            ToolsIncludeClip.Enabled = True
            ToolsLinkClip.Enabled = True
        Else
            ToolsIncludeClip.Enabled = False
            ToolsLinkClip.Enabled = False
        End If
    End Sub

    'To re-Initialize the Buttons for a different notebook
    Private Sub ToolsButton_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        Dim answer As DialogResult

        On Error GoTo Problem_Changing_BConfig
        OpenFileDialog.Title = "Select Button File to Open"
        OpenFileDialog.Filter = "All Files (*.*)|*.*"
        OpenFileDialog.FileName = "ButtonConfig.txt"

        'Open the File Browser
        answer = OpenFileDialog.ShowDialog()
        If (answer = DialogResult.Cancel) Then
            MsgBox("Canceled by User")
            Exit Sub
        End If
        ' The chosen file replaces the button configuration at once. It is also what
        ' AutoSave_NoteBook writes into the next header.
        ButtonConfig_FileName = OpenFileDialog.FileName
        Setup_Buttons(12S)
        Exit Sub

Problem_Changing_BConfig:

        MsgBox("Error in opening/reading the Button Configuration file", DataMngmnt.ErrorMsgBoxStyle)

    End Sub

    'To re-Initialize the Sounds for different notebook
    Private Sub ToolsSound_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        Dim answer As DialogResult

        On Error GoTo Problem_Changing_SConfig
        OpenFileDialog.Title = "Select Sound File to Open"
        OpenFileDialog.Filter = "All Files (*.*)|*.*"
        OpenFileDialog.FileName = "SoundConfig.txt"

        'Open the File Browser
        answer = OpenFileDialog.ShowDialog()
        If (answer = DialogResult.Cancel) Then
            MsgBox("Canceled by User")
            Exit Sub
        End If
        ' The chosen file replaces the sound configuration at once and is written into the next
        ' saved header.
        SoundConfig_FileName = OpenFileDialog.FileName
        Setup_Sounds(20S)
        Exit Sub

Problem_Changing_SConfig:

        MsgBox("Error in opening/reading the Sound Configuration file", DataMngmnt.ErrorMsgBoxStyle)
    End Sub

    ''' <summary>
    ''' Pastes the clipboard image, centred, into the note, followed by a "Figure Caption:" line.
    ''' Images wider than the editor less 20 pixels are scaled down first, and the clipboard gets
    ''' the original image back afterwards.
    ''' </summary>
    Private Sub ToolsIncludeClip_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles ToolsIncludeClip.Click
        Dim clip_im As Image
        Dim fmt As DataFormats.Format

        Dim maxw As Integer
        Dim maxh As Integer

        maxw = SessionNote.Size.Width - 20
        maxh = SessionNote.Size.Height - 20

        clip_im = My.Computer.Clipboard.GetImage()

        ' Scaling keeps the aspect ratio. With the editor 620 wide, maxw is 600, so a 1000×500
        ' image gives scpct 0.6 and a 600×300 bitmap.
        If (clip_im.Width > maxw) Then
            Dim scpct As Double
            scpct = maxw / clip_im.Width

            Dim myBitmap As New Bitmap(maxw, CInt(clip_im.Height * scpct))
            Dim g As Graphics = Graphics.FromImage(myBitmap)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(clip_im, 0, 0, maxw, myBitmap.Height)
            g.Dispose()

            Clipboard.SetDataObject(myBitmap)
        End If


        ' Whichever image is on the clipboard now, the scaled copy or the original, is pasted as a
        ' bitmap.
        fmt = DataFormats.GetFormat(DataFormats.Bitmap)

        If SessionNote.CanPaste(fmt) Then
            SessionNote.SelectionAlignment = HorizontalAlignment.Center
            SessionNote.Paste(fmt)
            ' The caption text goes through the clipboard so it can be pasted straight after the
            ' image.
            Dim s As String = Environment.NewLine & "Figure Caption:" & Environment.NewLine

            Clipboard.SetDataObject(s)

            fmt = DataFormats.GetFormat(DataFormats.Text)
            SessionNote.Paste(fmt)
            SessionNote.SelectionAlignment = HorizontalAlignment.Center
            ' Puts the unscaled original back, replacing the caption text.
            Clipboard.SetDataObject(clip_im)
        Else
            MessageBox.Show("Unable to Insert Image", "Paste", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Opens the picture viewer with the clipboard image and an empty caption, but only while the
    ''' current page has fewer than MAXNBLINKS links.
    ''' </summary>
    Private Sub ToolsLinkClipBoard_Click(sender As Object, e As EventArgs) Handles DoClipLink.Click, ToolsLinkClip.Click
        If (My.Computer.Clipboard.ContainsImage) Then
            ' add the link to the list
            Dim nL As Short

            nL = SessionRecords(CurrRecordDisplayed).NLINKS
            If (nL < MAXNBLINKS) Then
                PictureView.Show()
                PictureView.Im.Image = My.Computer.Clipboard.GetImage
                PictureView.PicCaption.Text = ""
            Else
                MsgBox("Exceeding number of allowed links (" & MAXNBLINKS & ") in this page. Turn the page!...", DataMngmnt.WarningMsgBoxStyle)
            End If
        Else
            MsgBox("The clipboard does not contain an image (ignoring...)", DataMngmnt.WarningMsgBoxStyle)
        End If
    End Sub

    Private Sub CalculatorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculatorToolStripMenuItem.Click
        Calculator.Show()
    End Sub

    Private Sub RefillLastFormMenuItem_Click(sender As Object, e As EventArgs) Handles LastFormMenuItem.Click
        ' Re-runs MakeForm with the last form file, doing nothing when no form has been used yet.
        If (DataMngmnt.Form_FileName <> "") Then
            MakeForm(DataMngmnt.Form_FileName)
        End If
    End Sub

End Class
