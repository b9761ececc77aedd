' Holds the recording form's startup configuration, its window behavior and its File menu.
' ReadConfigFile parses a comma-separated settings file into the form's shared settings fields,
' timer and colors, and falls back to a fixed set of defaults when the file is missing, has the
' wrong header or fails to parse. The resize and title handlers rescale controls and fonts from
' the form's stored last size, so WinHeight and WinWidth must always hold the previous dimensions.
' The File menu handlers route new, open and save through ConfirmLeaveCurrentLabBook,
' SaveAs_Notebook and AutoSave_NoteBook. The HTML export temporarily reuses the SessionNote box to
' turn each record's RTF into plain text.
Option Strict Off
Option Explicit On
Imports MNetCom
Imports DirectX.Capture
Imports System.IO
Imports System.Threading.Thread
Imports System.Globalization
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ControlChars

Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form

    ' Read the configuration file
    '-----------------------------

    Public Sub ReadConfigFile(ByVal Filename As String)

        Dim FontBrowser As New Drawing.Text.InstalledFontCollection

        Dim tgray As Integer
        Dim SysFontstr As String
        Dim otherdirectives As String = String.Empty

        ' Any runtime error jumps to Error_Handler, which falls through into the defaults.
        ' Examples are a row lacking a second field, or a non-numeric value assigned to a numeric
        ' setting.
        On Error GoTo Error_Handler
        '----------------------------------------------------------------

        If My.Computer.FileSystem.FileExists(Filename) Then
            Using MyConfigReader As FileIO.TextFieldParser = New FileIO.TextFieldParser(Filename)

                With MyConfigReader
                    .TextFieldType = FileIO.FieldType.Delimited
                    .SetDelimiters(",")   ' comma seperated
                    ' Lines beginning with "#" are skipped by the parser, so the first row read
                    ' must be the version row. An empty file makes ReadFields return Nothing and
                    ' ends in the error handler.
                    .CommentTokens = {"#"}

                    Dim currentRow As String()

                    ' Loop through all fields. If any number, assign gray level,
                    ' if any text, determine what and do it

                    currentRow = .ReadFields()

                    If currentRow(0) <> "LBVer1.0" Then
                        MsgBox("Incorrect version of the configuration file: Ignored", ErrorMsgBoxStyle)
                        ' Leaving the Using block through GoTo still disposes the parser before
                        ' the defaults are applied.
                        GoTo End_ReadConfigFile
                    End If

                    Do While Not .EndOfData
                        currentRow = .ReadFields()
                        ' Keys are lowercased with spaces and apostrophes stripped, so "Don't Copy
                        ' Link Image File" and "dontcopylinkimagefile" select the same case. Only
                        ' field 0 is normalized; values in field 1 are used as written.
                        Select Case LCase(currentRow(0)).Replace(" ", "").Replace("'", "")
                            Case ("copylinkimagefile")
                                CopyLinkImageFile = True
                            Case ("dontcopylinkimagefile")
                                CopyLinkImageFile = False

                            Case ("includelinkedimagesinrtf")
                                IncludeLinkedImagesInRTF = True
                            Case ("dontincludelinkedimagesinrtf")
                                IncludeLinkedImagesInRTF = False

                            Case ("dotheannouncements")
                                DoAnnouncements = True
                            Case ("dontdotheannouncements")
                                DoAnnouncements = False

                            Case ("mainwindowgray")
                                tgray = currentRow(1)
                                ' Only 1 through 255 are applied; 0 or out-of-range values leave
                                ' the current color. For example, "mainwindowgray,200" gives
                                ' RGB(200,200,200).
                                If tgray > 0 And tgray < 256 Then
                                    BackColor = System.Drawing.Color.FromArgb(tgray, tgray, tgray)
                                End If
                            Case ("textwindowyellow")
                                tgray = currentRow(1)
                                If tgray > 0 And tgray < 256 Then
                                    ' Red and green stay at 255 and the value sets blue, so
                                    ' smaller numbers give a stronger yellow.
                                    SessionNote.BackColor = System.Drawing.Color.FromArgb(255, 255, tgray)
                                End If
                            Case ("defaultfontname")
                                DefaultFontName = currentRow(1)
                                ' Names, listed
                                SysFontstr = ""
                                Dim oneff As System.Drawing.FontFamily
                                For Each oneff In FontBrowser.Families()
                                    ' Each name is preceded by "  -  ", so the string starts with
                                    ' the separator and doubles as the list shown in the warning.
                                    SysFontstr = SysFontstr & "  -  " & oneff.Name
                                Next oneff

                                ' Warn if default font name is not specified or absent from list of fonts
                                If DefaultFontName = String.Empty Or Not (SysFontstr & "  -  ").Contains("  -  " & DefaultFontName & "  -  ") Then
                                    MsgBox("In LabBook configuration file: Font name """ & DefaultFontName & """ does not exist (using Arial). Fonts available are: " & System.Environment.NewLine & SysFontstr, WarningMsgBoxStyle)
                                    DefaultFontName = ("Arial")
                                End If

                            Case ("defaultfontsize")
                                DefaultFontSize = currentRow(1)
                                ' Size, must be between 3 and 36

                                ' Warn if default font size is off the range [3-36]
                                If (DefaultFontSize <= 3 Or DefaultFontSize >= 36) Then
                                    MsgBox("In LabBook configuration file: Font size """ & DefaultFontSize & """ is too small or too large (Using 12)", WarningMsgBoxStyle)
                                    DefaultFontSize = 12
                                End If
                            Case ("defaultsearchpath")
                                DefaultSearchPath = currentRow(1)
                            Case ("cenltrackerpath")
                                MELDALIXTrackerPath = currentRow(1)
                            Case ("cenlimageserverpath")
                                MELDALIXImageServerPath = currentRow(1)
                            Case ("cenllickandrunpath")
                                MELDALIXLickAndRunPath = currentRow(1)
                            Case ("cenltandspath")
                                MELDALIXTandSPath = currentRow(1)
                            Case ("cenlempathyboxpath")
                                CENLEPBoxPath = currentRow(1)

                            Case ("cenlvideorecordpath")
                                MELDALIXVideoRecordPath = currentRow(1)

                            Case ("cenldualvideorecordpath")
                                MELDALIXDualVideoRecordPath = currentRow(1)

                            Case ("cenltriplevideorecordpath")
                                MELDALIXTripleVideoRecordPath = currentRow(1)

                            Case ("cenlsoundplayerpath")
                                MELDALIXSndPlayerPath = currentRow(1)
                            Case ("cenlsoundplayertsppath")
                                MELDALIXSndPlayerTandSPath = currentRow(1)
                            Case ("cenlsoundplayerempathypath")
                                MELDALIXSndPlayerEPBoxPath = currentRow(1)
                            Case ("cenlbuttonboxpath")
                                CENLBBoxPath = currentRow(1)
                            Case ("autogeneratelabbookbackupfile")
                                AutoTempFile = True
                            Case ("dontautogeneratelabbookbackupfile")
                                AutoTempFile = False
                            Case ("autosavetime")
                                AutoSaveTime = currentRow(1)
                                ' Clamped to 30–600 seconds before conversion to milliseconds. For
                                ' example, 10 becomes 30 and an interval of 30000, while 900
                                ' becomes 600 and an interval of 600000.
                                If AutoSaveTime < 30 Then
                                    AutoSaveTime = 30
                                Else
                                    If AutoSaveTime > 600 Then
                                        AutoSaveTime = 600
                                    End If
                                End If
                                SaveTimer.Interval = AutoSaveTime * 1000
                                RecSessionToolTip.SetToolTip(MainAutoSave, "Autosave every " & AutoSaveTime & " sec")

                            Case ("showmillisectimefrommidnight")
                                ShowMilliSecTimeFromMidnight = True
                            Case ("dontshowmillisectimefrommidnight")
                                ShowMilliSecTimeFromMidnight = False
                            Case ("defaultannouncepath")
                                DefaultAnnouncePath = currentRow(1)
                                ' An empty value falls back to the program's own folder.
                                If DefaultAnnouncePath = "" Then
                                    DefaultAnnouncePath = ProgPath
                                End If
                            Case ("dobuttontextincolor")
                                ButtonTextCol = True
                            Case ("dontdobuttontextincolor")
                                ButtonTextCol = False
                            Case ("remindtodobackups")
                                RemindToDoBackups = True
                            Case ("dontremindtodobackups")
                                RemindToDoBackups = False
                            Case Else
                                ' Unknown keys are collected and reported together after the loop,
                                ' so one bad line doesn't stop the rest of the file from being
                                ' applied.
                                otherdirectives = otherdirectives & "  -  " & currentRow(0)
                        End Select
                    Loop

                    ' Only the file name after the last backslash or "/" is shown.
                    UpdateTitleBar(" ::: Using config file " & Filename.Substring(Filename.Replace("/", "\").LastIndexOf("\") + 1))

                    If otherdirectives <> String.Empty Then
                        MsgBox("The following configuration file directive(s) were not recognized: " & (otherdirectives), ErrorMsgBoxStyle)
                    End If

                End With
            End Using

        Else
            MsgBox("The configuration file " & Filename & " could not be found. Using default settings", WarningMsgBoxStyle)
            GoTo End_ReadConfigFile
        End If
        Exit Sub

' Reached only through On Error; it shows the message and then runs on into the defaults below.
Error_Handler:
        MsgBox("An Error occured while processing the configuration file. Using default settings", ErrorMsgBoxStyle)

        ' These are the default values

End_ReadConfigFile:

        ' Shared by the missing-file, wrong-version and error paths.
        CopyLinkImageFile = False
        IncludeLinkedImagesInRTF = False
        DoAnnouncements = False
        UpdateTitleBar(" ::: Using Internal Default Configuration")
        DefaultFontName = ("Arial")
        DefaultFontSize = 12
        AutoTempFile = True
        ShowMilliSecTimeFromMidnight = False
        AutoSaveTime = 60
        SaveTimer.Interval = AutoSaveTime * 1000
        RecSessionToolTip.SetToolTip(MainAutoSave, "Autosave every " & AutoSaveTime & " sec")

    End Sub


    ''' <summary>
    ''' CleanExit runs before the reminder, so the reminder appears after the book has been handled.
    ''' The whole announce file is read and shown, and MsgBoxSetForeground brings the box to the
    ''' front after the form has gone.
    ''' </summary>
    Private Sub RecordingSession_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' We Double-the check for closing

        CleanExit()
        ' Display the Announce reminder, if we are doing the announces

        If ShowAnnounceOnExit Then
            Dim AnnounceTxt As String
            Using reader As StreamReader = New StreamReader(Announce_FileName)
                AnnounceTxt = reader.ReadToEnd
            End Using
            MsgBox(AnnounceTxt, MsgBoxStyle.MsgBoxSetForeground, "Announce Reminder")
        End If

    End Sub
    ''' <summary>
    ''' Scales every control by the ratio of the new size to the size stored at the previous resize.
    ''' For example, a width change from 800 to 1000 gives Wratio 1.25, moving a control at X=100 to
    ''' 125. Fonts scale by the width ratio only.
    ''' </summary>
    Private Sub RecordingSession_ResizeEnd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeEnd

        Dim NewHeight As Double
        Dim NewWidth As Double
        Dim Hratio As Double, Wratio As Double

        Dim acontrol As Control

        ' Check if the form is resized. If yes, we adjust the size of the elements

        NewHeight = Me.Height
        NewWidth = Me.Width

        ' WinHeight and WinWidth must hold the size from before this resize; they are refreshed at
        ' the end of this handler.
        Hratio = NewHeight / WinHeight
        Wratio = NewWidth / WinWidth

        If Hratio <> 1 Or Wratio <> 1 Then

            For Each acontrol In Me.Controls

                ' Products are Doubles converted to Integer under Option Strict Off, so positions
                ' round to the nearest pixel.
                acontrol.Location = New Point(acontrol.Location.X * Wratio, acontrol.Location.Y * Hratio)

                ' Calendar is moved but keeps its size.
                If acontrol.Name <> "Calendar" Then
                    acontrol.Size = New Size(acontrol.Size.Width * Wratio, acontrol.Size.Height * Hratio)
                End If

                ' These three controls keep their font size when the window changes.
                If acontrol.Name <> "SessionNote" And acontrol.Name <> "TiTleBox" And acontrol.Name <> "ExternalConnect" Then
                    acontrol.Font = New System.Drawing.Font(acontrol.Font.OriginalFontName, CSng(Wratio * acontrol.Font.SizeInPoints), acontrol.Font.Style)
                End If

            Next acontrol

            '' resize the user buttons separately

            For iTab As Short = 0 To 11
                ' The user buttons are scaled in their own pass, indices 0 through 11, with font,
                ' size and position all scaled.
                acontrol = User.Item(iTab)
                acontrol.Font = New System.Drawing.Font(acontrol.Font.OriginalFontName, CSng(Wratio * acontrol.Font.SizeInPoints), acontrol.Font.Style)

                acontrol.Size = New Size(acontrol.Size.Width * Wratio, acontrol.Size.Height * Hratio)
                acontrol.Location = New Point(acontrol.Location.X * Wratio, acontrol.Location.Y * Hratio)

            Next iTab

            ' We need to take special care for the spelling controls ...

            Dim SBX, SBy As Integer
            Dim SBW, SBH As Integer
            Dim DSCx, DSCy As Integer

            ' DynSpellCheck is positioned from the already scaled MistakeStyle control rather than
            ' by ratio.
            With MistakeStyle.Control
                SBX = .Location.X
                SBy = .Location.Y
                SBW = .Size.Width
                SBH = .Size.Height
            End With

            '' Dynamic spell checking

            With DynSpellCheck
                ' Placed 4 pixels right of MistakeStyle's right edge and 8 pixels plus its own top
                ' padding below MistakeStyle's bottom edge.
                DSCx = SBX + SBW + 4
                DSCy = SBy + SBH + .Padding.Top + 8
                .Location = New Point(DSCx, DSCy)
            End With

        End If

        ' Stored even when nothing changed, so the next resize measures from here.
        WinHeight = NewHeight
        WinWidth = NewWidth

    End Sub

    ''' <summary>
    ''' Scales the title font so the text fills the label without overflowing in either direction.
    ''' </summary>
    Private Sub Title_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Title.TextChanged
        ' This adjusts the Fontsize of the title automatically to use the whole title space

        Dim ThisFont As System.Drawing.Font
        Dim FontRat As Single
        Dim FontSetSize As Single

        ' Measuring an empty string would give a zero width and a division by zero below.
        If Title.Text.Length = 0 Then
            Exit Sub
        End If

        Dim g As System.Drawing.Graphics = Title.CreateGraphics
        Dim sizeF As System.Drawing.SizeF = g.MeasureString(Title.Text, Title.Font)
        g.Dispose()
        Dim ratio_w As Single = CSng(Title.Width / sizeF.Width)
        Dim ratio_h As Single = CSng(Title.Height / sizeF.Height)
        ' The smaller ratio is used so the text fits both ways. For example, a 300×30 box with
        ' text measuring 150×20 gives ratio_w 2 and ratio_h 1.5, so the font grows by 1.5.
        If ratio_w > ratio_h Then
            FontRat = ratio_h
        Else
            FontRat = ratio_w
        End If

        ThisFont = Title.Font
        FontSetSize = CSng(ThisFont.SizeInPoints * FontRat)

        ' The new Font is built from name and size only, so bold or italic on the title is
        ' dropped.
        Title.Font = New Font(ThisFont.Name, FontSetSize)
        ' Mono measures in whole pixels and its Label draws nothing of a line taller than the box, so
        ' the size is taken down until the text's height measures inside the box.
        g = Title.CreateGraphics
        Do While g.MeasureString(Title.Text, Title.Font).Height > Title.ClientSize.Height
            ' Each pass cuts the size by 2% from the current size, and the box is measured again
            ' until the text's height fits.
            Title.Font = New Font(ThisFont.Name, Title.Font.SizeInPoints * 0.98F)
        Loop
        g.Dispose()

    End Sub


    Private Sub SaveTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveTimer.Tick

        ' Nothing is autosaved until the book has a file name, so an unsaved new book relies on
        ' the user saving it.
        If NoteBook_FileName <> "" Then
            AutoSave_NoteBook()
        End If

    End Sub

    Private Sub NoteBookTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NoteBookTimer.Tick
        ' "hh" is the 12-hour format with no AM/PM marker, so 14:05:09 displays as 02:05:09.
        TimeLabel.Text = TimeOfDay.ToString("hh:mm:ss")

    End Sub

    '' Menu actions and what not
    '-----------------------------------
    Private Sub FileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileNew.Click
        ' Create a blank book

        If ConfirmLeaveCurrentLabBook() Then

            ' Clearing the name and count first leaves the form on an empty book if the save
            ' dialog that follows is cancelled.
            NoteBook_FileName = ""
            NBRecords = 0

            CurrRecordDisplayed = 1

            ' Clear the table of content
            ClearRecord()

            Dim i As Integer
            ' Resets links for every slot from 0 through MAXNBRECORDS inclusive, so leftover links
            ' from the previous book don't reappear in reused records.
            For i = 0 To MAXNBRECORDS
                SessionRecords(i).InitializeLinks()
            Next
            ' Asks for a file name at once, so the autosave timer can save the new book.
            SaveAs_Notebook()
            ' The book starts as unchanged and not yet cleanly exited.
            LBCleanExitDone = False
            AnyLBChanges = False
            UpdateTitleBar("")
        End If

    End Sub
    Private Sub LBFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBFileOpen.Click
        ' Opens the file stored in LBFileName
        If ConfirmLeaveCurrentLabBook() Then
            Open_Notebook()
        End If
    End Sub
    Private Sub LBFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBFileSave.Click
        ' Saves the file stored in LBFileName
        If NoteBook_FileName <> "" Then
            ' An already named book is saved in place without a dialog; otherwise the user is
            ' asked for a name.
            AutoSave_NoteBook()
        Else
            SaveAs_Notebook()
        End If
    End Sub

    Private Sub FileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileSaveAs.Click
        SaveAs_Notebook()
        UpdateTitleBar("")
    End Sub

    ''' <summary>
    ''' Writes an HTML summary next to the book: a table of contents linking to anchors P1..Pn, then
    ''' each record's title, dates, plain text and link file names. Only books saved under a name
    ''' containing ".txt" produce output; for other books the handler does nothing visible.
    ''' </summary>
    Private Sub GenerateSimpleHTMLPrintoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleToolStripMenuItem.Click
        Dim FL As Short
        Dim SimpleHtmlFile As String
        Dim astring As String
        Dim PageN As Short
        Dim newline As String = vbCrLf
        Dim NTOC As Short

        On Error GoTo MErrorhandler

        ' First we must set the RTB object to the date we want to save
        ''~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

        Dim rtfsave As String
        ' Each record's RTF is loaded into SessionNote below to get its plain text, so the note
        ' being edited is saved here and restored at the end and in the error handler.
        rtfsave = SessionNote.Rtf

        ''~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

        If (NoteBook_FileName <> "") And (InStr(NoteBook_FileName, ".txt") > 0) Then
            ' Replace changes every ".txt" in the path. For example, "lab.txt" becomes
            ' "lab-simple.html".
            SimpleHtmlFile = Replace(NoteBook_FileName, ".txt", "-simple.html")

            ' FreeFile returns a file number not in use, used for all the writes that follow.
            FL = FreeFile()

            FileOpen(FL, SimpleHtmlFile, OpenMode.Output)

            ' Then, we spit out the html file, starting with the header

            astring = "<html>" & "<head>" & "<title>LabBook summary: " & NoteBook_FileName & "</title>" & "</head>" & "<body>"
            PrintLine(FL, astring)

            astring = "<DIV STYLE=" & Quote & "font-size: x-large" & Quote & " align=" & Quote & "center" & Quote & "><B> LabBook Essential Summary</B>" & "<br>" & NoteBook_FileName & "</P></DIV>" & "<hr>"
            PrintLine(FL, astring)

            ' generate the header

            PrintLine(FL, "<A name=top></A><B>Table of Content</B> <br>")

            If NBRecords > 0 Then
                '' first, the table of content
                For PageN = 1 To NBRecords
                    ' Anchor "#P3" jumps to the "P3" anchor written for record 3 in the second
                    ' loop. Records are numbered from 1 to NBRecords.
                    astring = "<A HREF=#P" & PageN & ">" & SessionRecords(PageN).CreatedDate & "</A> : " & Net.WebUtility.HtmlEncode(SessionRecords(PageN).Title) & "<br>"
                    PrintLine(FL, astring)
                Next PageN
                PrintLine(FL, "<br>" & "<hr>")

                ''  then, the data.
                astring = "<DIV STYLE=" & Quote & "font-size: large" & Quote & " align=" & Quote & "left" & Quote & ">"
                PrintLine(FL, astring)

                For PageN = 1 To NBRecords
                    astring = "<A name=P" & PageN & "></A>" _
                               & "<P><B> " & "Page: " & PageN & " -> " & Net.WebUtility.HtmlEncode(SessionRecords(PageN).Title) & " <br> " & "Created: " & SessionRecords(PageN).CreatedDate & "<br> " & "Last Modified: " _
                               & SessionRecords(PageN).ModifiedDate & "</B></P>" & "<P>"
                    PrintLine(FL, astring)

                    ' Setting the RTF content

                    astring = SessionRecords(PageN).Notes
                    ' Loading the record's RTF into the box and reading Text back is how
                    ' formatting is removed.
                    SessionNote.Rtf = astring
                    ' the text is put in then
                    astring = SessionNote.Text
                    ' The text is encoded first, and then each line feed becomes a <br> so the
                    ' HTML keeps the note's line breaks.
                    PrintLine(FL, Replace(Net.WebUtility.HtmlEncode(astring), vbLf, "<br>" & vbCrLf))

                    ' go thru the links
                    If SessionRecords(PageN).NLINKS > 0 Then
                        astring = "<br>" & "<B>" & "Link Section:" & "</B>" & "<br>"
                        PrintLine(FL, astring)
                        For NTOC = 1 To SessionRecords(PageN).NLINKS
                            ' we only keep the file name here = the last tokem
                            Dim xx As Short = CShort(InStrRev(Replace(SessionRecords(PageN).Links(NTOC), "/", "\"), "\")) ' "/" is the separator of a path chosen in a dialog under Mono
                            Dim zz As String = SessionRecords(PageN).Links(NTOC).Substring(xx)
                            ' The href holds only the file name, so the link resolves only for
                            ' files in the HTML file's folder.
                            astring = "<a href=" & Quote & zz & Quote & ">" _
                                      & Net.WebUtility.HtmlEncode(SessionRecords(PageN).LinksCaptions(NTOC)) & "</a><br>"
                            PrintLine(FL, astring)
                        Next NTOC
                    End If

                    ' link back to TOC: but no horizontal space
                    astring = "</P>" & "<A HREF=#top> -> back to TOC </A> <br>" & "<hr>"
                    PrintLine(FL, astring)
                Next PageN

                ' end of the real content 
                astring = "</DIV>" & "<DIV STYLE=" & Quote & "font-size: small" & Quote & " align=" & Quote & "left" & Quote & ">" & " LabBook is available from <a href=" & Quote & "http://lab.example/lab.html" & Quote & ">The Example Lab</a></Div><hr>"
                PrintLine(FL, astring)
            End If

            ''  then the end of file
            astring = "</body>" & "</html>"
            PrintLine(FL, astring)

            ' The file is closed before the success message, so the HTML is complete once the
            ' message appears.
            FileClose(FL)

            MsgBox(" Simple HTML succesfully generated in " & SimpleHtmlFile)

        End If


        '' Restore the text note

        SessionNote.Rtf = rtfsave


        Exit Sub

MErrorhandler:
        ' Closes the output file and restores the edited note before reporting, so a failure
        ' part-way through doesn't leave another record's text in SessionNote.
        FileClose(FL)
        SessionNote.Rtf = rtfsave
        MsgBox("Error in Simple HTML file creation: " & Environment.NewLine & Err.Description, ErrorMsgBoxStyle)

    End Sub

End Class
