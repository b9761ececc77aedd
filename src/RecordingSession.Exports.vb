Imports System.IO
Imports Microsoft.VisualBasic.FileSystem
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.IO.Packaging
Imports System.Collections.Specialized
Imports i00SpellCheck
Imports System.Drawing.Drawing2D

Partial Class RecordingSession
    Inherits System.Windows.Forms.Form

    Private Sub GenerateFullHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FullToolStripMenuItem.Click
        Dim DestinationFile As String
        Dim outstr As String, sourcertf As String
        Dim dstfilenum As Short
        Dim crlf As String

        crlf = vbCrLf

        On Error GoTo Err

        Dim regKey As RegistryKey
        regKey = Registry.ClassesRoot.OpenSubKey("word.application") 'Test the existence of the Word Processor

        If regKey Is Nothing Then 'Cannot generate HTML without Word
            MsgBox("This option requires that the MS Word application be installed on your machine", InfoMsgBoxStyle)
            Exit Sub
        End If
        regKey.Close()

        ' The target name comes from replacing ".txt", e.g. C:\lab\run.txt becomes
        ' C:\lab\run-full.html. A name without ".txt" does nothing and shows no message.
        If NoteBook_FileName <> "" And InStr(NoteBook_FileName, ".txt") > 0 Then
            sourcertf = Generate_RTF() 'This will create the RTF file for all pages. One page at a time.

            outstr = sRTF_To_HTML(sourcertf)

            DestinationFile = Replace(NoteBook_FileName, ".txt", "-full.html")
            dstfilenum = FreeFile()
            ' OpenMode.Output overwrites an existing file, and PrintLine adds a line break after
            ' the text.
            FileOpen(dstfilenum, DestinationFile, OpenMode.Output)
            PrintLine(dstfilenum, outstr)
            FileClose(dstfilenum)
            MsgBox("Full HTML succesfully generated in " & DestinationFile)
        End If
        Exit Sub

Err:
        MsgBox("Error in Full HTML file creation: " & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)
    End Sub

    Private Sub ExportToRTFToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportRTF.Click
        Dim DestinationFile As String, finalrtf As String, tmp As String, procrtf As String
        Dim pagenum As Int16
        Dim b() As Byte, NumLinks, K As Int32

        On Error GoTo Err
        If NoteBook_FileName <> "" And InStr(NoteBook_FileName, ".txt") > 0 And NBRecords > 0 Then

            ' Both timers are stopped for the export and restarted on success and in Err. Any new
            ' exit path must restart them too.
            SaveTimer.Enabled = False
            NoteBookTimer.Enabled = False

            DestinationFile = Replace(NoteBook_FileName, ".txt", ".rtf")
            coltabl(0) = "\red0\green0\blue0" 'Black
            fnttabl(0) = "\f0\fnil\fcharset0 Arial"

            ProgressBar.Visible = True

            Using fs As New FileStream(DestinationFile, FileMode.Create)
                K = 0
                ' pagenum is Int16, so the loop overflows once NBRecords passes 32767.
                For pagenum = 1 To NBRecords
                    K = K + SessionRecords(pagenum).NLINKS
                Next
                ' One progress step is allowed per link and per page, plus one. For example, 3
                ' pages with 2 links each give Maximum 10 with Minimum 1.
                ProgressBar.Maximum = K + 1 + NBRecords
                ProgressBar.Minimum = 1
                ProgressBar.Value = 1

                For pagenum = 1 To NBRecords
                    procrtf = Generate_RTFPage(pagenum, fs)
                Next

                ' The trailing "}" closes the "{\rtf1" group that is inserted at the start of the
                ' file later. Without it the braces in the finished RTF do not balance.
                tmp = " \ul\fs32 Additional Notes:\par\par\ul0\fs24-}"
                b = IB(tmp)
                fs.Write(b, 0, IB(tmp).Length)
            End Using

            ' The header is built only after every page has been written, then put in front of the
            ' body at offset 0. So any font or color entry added while the pages are generated
            ' still lands in the tables. Its opening "{\rtf1" group is closed by the "}" written
            ' at the end of the body.
            tmp = "{\rtf1 \margl1440\margr720\margt864\margb864 \pgnstarts1 " & _
            "{\footer\pard\qr\plain\f0\fs20 {\noproof\i p.}\chpgn\par}"

            tmp = tmp & "{\header\pard\ql\plain\f0\fs18 " & Replace(NoteBook_FileName, "\", "/") & "}" & Environment.NewLine
            finalrtf = "{\fonttbl "
            For NumLinks = 0 To fnttabl.Length - 1
                K = fnttabl(NumLinks).Length
                ' The first three characters of each entry are dropped and replaced by "\f" plus
                ' the array index. For example "\f0\fnil\fcharset0 Arial" at index 0 becomes
                ' "{\f0\fnil\fcharset0 Arial;}". Each entry must therefore start with a
                ' three-character prefix.
                finalrtf = finalrtf & "{\f" & CStr(NumLinks) & fnttabl(NumLinks).Substring(3, K - 3) & ";}"
            Next
            tmp = tmp & finalrtf & "}" & Environment.NewLine
            ' The ";" right after \colortbl defines the automatic color as index 0, so coltabl(0)
            ' is referenced as color 1 in the RTF body.
            finalrtf = "{\colortbl ;"
            For NumLinks = 0 To coltabl.Length - 1
                finalrtf = finalrtf & coltabl(NumLinks) & ";"
            Next
            tmp = tmp & finalrtf & "}"

            ' This prepends the header to the body already on disk. It runs after the Using block
            ' has closed the stream, so the file is no longer held open.
            InsertStringInFile(DestinationFile, tmp, 0)
            ProgressBar.Visible = False
            SaveTimer.Enabled = True
            NoteBookTimer.Enabled = True

            MsgBox("RTF Export succesfully generated in " & DestinationFile)
        End If
        Exit Sub
Err:
        SaveTimer.Enabled = True
        NoteBookTimer.Enabled = True
        ProgressBar.Visible = False
        MsgBox("Error in RTF file creation around page " & pagenum & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)

    End Sub

    Private Sub ExportToRawTextToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportToRawTextToolStripMenuItem.Click
        'This generates a raw text file with the section or subsection or subsubsection ttitles and the
        'contents of the note, all in text. This file is meant to be translated by Pandoc
        Dim DestinationFile As String, outstr As String, pagenum As Int16
        Dim dirnum As Int16

        On Error GoTo Err
        ' Unlike the full HTML export, this and the RTF export require at least one page. An empty
        ' notebook ends silently.
        If NoteBook_FileName <> "" And InStr(NoteBook_FileName, ".txt") > 0 And NBRecords > 0 Then
            SaveTimer.Enabled = False
            NoteBookTimer.Enabled = False

            DestinationFile = Replace(NoteBook_FileName, ".txt", "-RawTxt.txt")
            ProgressBar.Visible = True
            Dim NumLinks As Int32 = 0

            For pagenum = 1 To NBRecords
                NumLinks = NumLinks + SessionRecords(pagenum).NLINKS
            Next
            ProgressBar.Maximum = NumLinks + 1 + NBRecords
            ProgressBar.Minimum = 1
            ProgressBar.Value = 1

            dirnum = FreeFile()
            FileOpen(dirnum, DestinationFile, OpenMode.Output)
            outstr = Generate_TXT()
            PrintLine(dirnum, outstr)
            FileClose(dirnum)

            ProgressBar.Visible = False
            SaveTimer.Enabled = True
            NoteBookTimer.Enabled = True
            MsgBox("Raw Text Export succesfully generated in " & DestinationFile)
        End If
        Exit Sub
Err:
        FileClose(dirnum)
        SaveTimer.Enabled = True
        NoteBookTimer.Enabled = True
        ProgressBar.Visible = False
        MsgBox("Error in Raw Txt file creation around page " & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)
    End Sub

    Private Sub LabBookProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabBookPropertiesToolStripMenuItem.Click 'Values come from Global Data and Configuration Screen 

        Dim tmp As String, dias As String
        Dim NbTotalLinks As Int32, K As Int32, tmpfile As FileInfo, tmpdat As Date
        On Error GoTo Err

        tmp = ""
        If NoteBook_FileName <> "" Then
            NbTotalLinks = 0
            For K = 1 To NBRecords
                NbTotalLinks = NbTotalLinks + SessionRecords(K).NLINKS
            Next
            tmpfile = My.Computer.FileSystem.GetFileInfo(NoteBook_FileName)
            tmpdat = tmpfile.LastWriteTime
            ' DayOfWeek runs from 0 for Sunday to 6. WeekdayName is 1-based with Sunday first,
            ' hence the +1. Wednesday is 3 and becomes WeekdayName(4).
            If tmpdat.DayOfWeek >= 0 And tmpdat.DayOfWeek <= 6 Then
                dias = WeekdayName(tmpdat.DayOfWeek + 1, False, FirstDayOfWeek.Sunday)
            Else
                dias = ""
            End If

            tmp = tmp & "Name:  " & tmpfile.FullName & Environment.NewLine
            ' The time parts are not zero-padded, so 09:05:03 shows as 9:5:3.
            tmp = tmp & "Last Modified:  " & dias & "  " & tmpdat.Date & "  At   " & tmpdat.TimeOfDay.Hours & ":" & tmpdat.TimeOfDay.Minutes & ":" & tmpdat.TimeOfDay.Seconds & Environment.NewLine
            tmp = tmp & "Size:  " & FormatBytes(tmpfile.Length) & Environment.NewLine
            tmp = tmp & Environment.NewLine
            tmp = tmp & "Number of Pages:  " & NBRecords & Environment.NewLine
            tmp = tmp & "Total Number of Links:  " & NbTotalLinks & Environment.NewLine
            tmp = tmp & "Page Template File:  " & CurrentPageTemplateFile & Environment.NewLine
            tmp = tmp & "Button Configuration File:  " & ButtonConfig_FileName & Environment.NewLine
            tmp = tmp & "Sound Configuration File:  " & SoundConfig_FileName & Environment.NewLine
            tmp = tmp & "     Sounds: "
            ' Sound slots 1 to 20 are listed, and "Unassigned" marks an empty slot. The list keeps
            ' a trailing ", ".
            For K = 1 To NUSERSOUNDS
                If Sounds(K).Name <> "Unassigned" Then tmp = tmp & Sounds(K).Name & ", "
            Next K
            tmp = tmp & Environment.NewLine
            tmp = tmp & "Announcement File:  " & Announce_FileName & Environment.NewLine
            tmp = tmp & "NoteBook Configuration File:  " & NoteBookConfig_FileName & Environment.NewLine
            tmp = tmp & "Backup Location:  " & Backup_Location
            If My.Computer.FileSystem.DirectoryExists(Backup_Location) Then
                tmp = tmp & Environment.NewLine
            Else
                tmp = tmp & "  <Unknown on this computer>" & Environment.NewLine
            End If


        Else
            tmp = " No NoteBook Loaded." & Environment.NewLine
        End If
        tmp = tmp & "-----------------------------------------------------" & Environment.NewLine
        tmp = tmp & "LabBook Executable Location:  " & ProgPath & Environment.NewLine
        tmp = tmp & "LabBook Main Configuration File:  " & LBConfig_FileName & Environment.NewLine
        tmp = tmp & "LabBook Default File Search Path:  " & DefaultSearchPath & Environment.NewLine
        tmp = tmp & "Dictionary File:  " & DicFile & Environment.NewLine
        tmp = tmp & "                  " & DicLabel & Environment.NewLine
        tmp = tmp & "-----------------------------------------------------" & Environment.NewLine
        tmp = tmp & "Available Physical Memory:  " & FormatBytes(My.Computer.Info.AvailablePhysicalMemory) & " / " & FormatBytes(My.Computer.Info.TotalPhysicalMemory) & Environment.NewLine
        tmp = tmp & "-----------------------------------------------------" & Environment.NewLine
        tmp = tmp & "Current Time: " & GetTime(False) & Environment.NewLine
        tmp = tmp & "AutoSave Time: " & AutoSaveTime & " sec" & Environment.NewLine
        tmp = tmp & "External Connections: "
        If NbExtConnections > 0 Then
            If CheetahOn Then tmp = tmp & " Cheetah "
            If TrackerOn Then tmp = tmp & " Tracker "
            If EmpathyOn Then tmp = tmp & " EmpathyBox "
            If VideoRecordOn Then tmp = tmp & " VideoRecord "
            If DeuteronOn Then tmp = tmp & " Deuteron "
            If MatlabOn Then tmp = tmp & " Matlab "
            If SoundPlayerOn Then tmp = tmp & " SoundPlayer "
            If BBoxOn Then tmp = tmp & " ButtonBox "
        Else
            tmp = tmp & " None"
        End If
        tmp = tmp & Environment.NewLine & "-----------------------------------------------------" & Environment.NewLine
        ' Text is appended to whatever Props already holds. The caret goes to offset tmp.Length,
        ' which is the end of the text only when Props was empty.
        LBProperties.Props.AppendText(tmp)
        LBProperties.Props.Select(tmp.Length, 0)
        LBProperties.Show()

        Exit Sub
Err:
        ' tmp is included in the message to show how far the collection got before the error.
        MsgBox("Error collecting properties. " & Environment.NewLine & Err().Description & Environment.NewLine & tmp, ErrorMsgBoxStyle, "Properties Error")
    End Sub

    Private Sub FileExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileExit.Click
        Me.Close()
    End Sub

    Private Sub Opaque_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpaqBtn.Click
        ' Each click toggles between 40% and full opacity. Any value above 0.9 counts as full.
        If Me.Opacity > 0.9 Then
            Me.Opacity = 0.4
        Else
            Me.Opacity = 1
        End If
    End Sub

    Private Sub PackTheLabBookToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PackTheLabBookToolStripMenuItem.Click
        'This routine creates a zip archive that includes the note book, any pictures, the link files, sounds, etc in NBData.Links

        Dim ErrLINKS As StringCollection = New StringCollection() 'A string collection to hold the name of links not found.
        Dim PageZipped As StringCollection = New StringCollection() 'A string collection to hold the Page number where link files were already zipped. Corresponding to fac. file name in ErrLinks
        Dim ZipPath As String, outstr As String
        Dim dirnum As Int32, K As Int32
        Dim PackTime As String
        Dim OutPack As Package = Nothing
        ' DateAndTime.Timer is the number of seconds since midnight. It makes the archive name
        ' differ between packs made at different times, e.g. run.txt becomes run_45296.52.zip.
        PackTime = DateAndTime.Timer
        On Error GoTo Err
        If NoteBook_FileName <> "" And InStr(NoteBook_FileName, ".txt") > 0 Then
            ProgressBar.Visible = True
            Dim NumLinks As Int32 = 0
            For dirnum = 1 To NBRecords
                NumLinks = NumLinks + SessionRecords(dirnum).NLINKS
            Next
            ' Only the link loop advances the bar, so Maximum is the link count plus one.
            ProgressBar.Maximum = NumLinks + 1
            ProgressBar.Minimum = 1
            ProgressBar.Value = 1
            ZipPath = Replace(NoteBook_FileName, ".txt", "_" & PackTime & ".zip")
            ' OpenOrCreate reuses an archive that already has this name. System.IO.Packaging also
            ' writes its own [Content_Types].xml entry into the zip.
            OutPack = Package.Open(ZipPath, FileMode.OpenOrCreate, FileAccess.ReadWrite)

            AddToArchive(OutPack, NoteBook_FileName, ErrLINKS)
            If ErrLINKS.Count > 0 Then PageZipped.Add("") ' files off the pages have no page number

            Dim cnt As Int32
            If NBRecords > 0 Then
                For dirnum = 1 To NBRecords
                    If SessionRecords(dirnum).NLINKS > 0 Then
                        For K = 1 To SessionRecords(dirnum).NLINKS
                            ' One page number is recorded for each call that grew ErrLINKS. The
                            ' report below reads PageZipped by the same index as ErrLINKS.
                            cnt = ErrLINKS.Count
                            AddToArchive(OutPack, SessionRecords(dirnum).Links(K), ErrLINKS)
                            If ErrLINKS.Count > cnt Then PageZipped.Add(dirnum)
                            ProgressBar.Increment(1)
                        Next
                    End If
                Next
            End If
            AddToArchive(OutPack, LBConfig_FileName, ErrLINKS)
            AddToArchive(OutPack, NoteBookConfig_FileName, ErrLINKS)
            AddToArchive(OutPack, CurrentPageTemplateFile, ErrLINKS)
            AddToArchive(OutPack, ButtonConfig_FileName, ErrLINKS)
            AddToArchive(OutPack, SoundConfig_FileName, ErrLINKS)
            AddToArchive(OutPack, Announce_FileName, ErrLINKS)
            ' Closing the package is what flushes the archive to disk. The report below is built
            ' only after this.
            OutPack.Close()
            ProgressBar.Visible = False
            If ErrLINKS.Count > 0 Then
                outstr = "Zip File created in " & ZipPath & ", BUT the following links were not found:"
                For K = 0 To ErrLINKS.Count - 1
                    outstr = outstr & Environment.NewLine & ErrLINKS.Item(K) & If(K < PageZipped.Count AndAlso PageZipped.Item(K) <> "", " on page " & PageZipped.Item(K), "")
                Next K
                MsgBox(outstr)
            Else
                MsgBox("Zip File Succesfully Created As: " & ZipPath, InfoMsgBoxStyle)
            End If
        End If
        Exit Sub
Err:
        If Not IsNothing(OutPack) Then OutPack.Close()
        MsgBox("An error occured while Zipping the LabBook at or near page " & dirnum & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)
    End Sub

    ' The custom paint method.
    Private Sub SpellCheckErrorPaint(ByVal sender As Object, ByRef e As SpellCheckControlBase.SpellCheckCustomPaintEventArgs)
        ' Cast to a SpellCheckControlBase object.
        Dim spellCheckControl As SpellCheckControlBase = TryCast(sender, SpellCheckControlBase)

        If spellCheckControl IsNot Nothing Then
            ' Common to all painting styles is to determine the color of the rect/line/'wave/curve 
            ' that is to be painted.
            Dim c As Color
            ' Word states other than these three leave DrawDefault untouched, so the control
            ' paints them its own way.
            Select Case e.WordState
                Case Dictionary.SpellCheckWordError.CaseError
                    c = spellCheckControl.Settings.CaseMistakeColor
                Case Dictionary.SpellCheckWordError.Ignore
                    c = spellCheckControl.Settings.IgnoreColor
                Case Dictionary.SpellCheckWordError.Mistake
                    c = spellCheckControl.Settings.MistakeColor
                Case Else
                    Return
            End Select

            ' So then we check the style that we have chosen.
            Select Case Me.MistakeStyle.Text
                Case "Boxed In"
                    ' Create a new brush with an alpha level of about 25% (63), this brush is solid.
                    Using br As New SolidBrush(Color.FromArgb(63, c))
                        e.Graphics.FillRectangle(br, e.Bounds)
                    End Using
                    ' Placing a pen around the rect gives the word a slight haze around the word
                    ' there is not much in it, but it just looks a little neater.
                    Using pen As New Pen(c)
                        e.Graphics.DrawRectangle(pen, e.Bounds)
                    End Using
                    ' We have finished painting, so we tell the control that we don't 
                    ' want the control to paint it afterwards.
                    e.DrawDefault = False
                Case "Opera"
                    ' Opera style is to just draw a dashed line under the word.
                    Using pen As New Pen(c)
                        ' Set the style of pen (line) to dash, and number of pixels in that dash.
                        pen.DashPattern = New Single() {1, 2}
                        ' Set the line style to a custom one.
                        pen.DashStyle = DashStyle.Custom
                        ' Draw a line from the start of the bounds rect at the bottom
                        ' of the bounds, to the right of the bounds (also at the bottom)
                        e.Graphics.DrawLine(pen, e.Bounds.X, e.Bounds.Bottom, e.Bounds.Right, e.Bounds.Bottom)
                    End Using
                    e.DrawDefault = False
                Case "Draft Plan"
                    ' Although, i've said that i will draw a curve, that is what it will look like, 
                    ' but what i'm actually going to do is draw a line with more than two points, 
                    ' the curve is formed when the line is 'smoothed' when points are inserted to create a line.
                    ' This is of course reminiscent of Microsoft Word.

                    If Not e.WordState = Dictionary.SpellCheckWordError.Ignore Then
                        ' The generator is reseeded on every paint, so the wave shape changes each
                        ' time the word is redrawn.
                        Randomize()
                        ' We will setup a graphics path to create a line in, because a line is basicaly a path ;-)
                        Using path As New GraphicsPath()
                            ' The list of points that will be used to create the path.
                            Dim lPoints As New List(Of PointF)()

                            ' The start is jittered by up to 8 pixels either side of the word, and
                            ' the end runs 8 pixels past it. For a word from X=100 to Right=160
                            ' the curve starts between 92 and 108 and ends at 168.
                            Dim fStartX As Single = e.Bounds.X + (CSng(Rnd()) * 16 - 8)
                            Dim fStartPosX As Single = fStartX
                            Dim fEndPosX As Single = e.Bounds.Right + 8
                            ' The step between points is 16 to 32 pixels, so a short word may
                            ' yield only one point from the loop.
                            Dim fPosXIncrease As Single = CSng(Rnd()) * 16 + 16

                            Dim fPosY As Double
                            For fPosX As Single = fStartPosX To fEndPosX Step fPosXIncrease
                                ' Each point sits within 4 pixels above or below the vertical
                                ' middle of the word.
                                fPosY = (CSng(Rnd()) * 8 + (e.Bounds.Height / 2 - 4)) + e.Bounds.Top
                                lPoints.Add(New PointF(fPosX, CSng(fPosY)))
                            Next
                            ' AddCurve needs at least two points, so a single point gets a second
                            ' one at the end position.
                            If lPoints.Count = 1 Then
                                fPosY = (CSng(Rnd()) * 8 + (e.Bounds.Height / 2 - 4)) + e.Bounds.Top
                                lPoints.Add(New PointF(fEndPosX, CSng(fPosY)))
                            End If
                            If lPoints.Count > 1 Then
                                path.AddCurve(lPoints.ToArray())

                                Using pen As New Pen(c, 3)
                                    Try
                                        ' Draw the path.
                                        e.Graphics.DrawPath(pen, path)
                                    Catch exception As Exception
                                        ' Yeah i know, but i'm trying to avoid an GDI+ Exception.
                                    End Try
                                End Using
                            End If
                            ' This is set even when fewer than two points were produced, so
                            ' default painting is suppressed in that case.
                            e.DrawDefault = False
                        End Using
                    Else
                        ' Ignore word.
                        e.DrawDefault = True
                    End If
            End Select
        End If
    End Sub

    Private Sub ToolStripSpellCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripSpellCheck.Click

        ' The spell check service, checks whether an instance
        ' has already been created for a control, if not, 
        ' it creates one automatically.
        SessionNote.SpellCheck()

        ' Get an instance to the SpellCheck object, and cast it to a
        ' dialog spell check inferface.
        Dim dialog As SpellCheckControlBase.iSpellCheckDialog = TryCast(SessionNote.SpellCheck(), SpellCheckControlBase.iSpellCheckDialog)
        ' Check that we got the appropriate instance.
        If dialog IsNot Nothing Then
            ' Yeah! so show the dialog.
            dialog.ShowDialog()
        End If
        ' This runs only after the modal dialog has returned, so it sees the text after any
        ' corrections.
        CommitNote()


    End Sub

    Private Sub EditTheSpellCheckDictionaryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditTheSpellCheckDictionaryToolStripMenuItem.Click
        ' We check to see that a dictionary isn't already loading
        ' as this can take some time especially if it is big.
        If Not SessionNote.SpellCheck().CurrentDictionary.Loading Then
            ' Create the dictionary editor object.
            Using libEditor As New DictionaryEditor()
                ' Set the current dictionary to the control's dictionary.
                SessionNote.SpellCheck().CurrentDictionary = libEditor.ShowDialog(SessionNote.SpellCheck().CurrentDictionary)
                ' Because other controls might be using this same dictionary
                ' we want to make sure that they get the new one.
                SessionNote.SpellCheck().InvalidateAllControlsWithSameDict(True)
            End Using
            ' Update the dictionary label with the number of words in the dictionary
            DicLabel = "Dictionary: " & CStr(SessionNote.SpellCheck().CurrentDictionary.Count) & _
                         " word" & If(SessionNote.SpellCheck().CurrentDictionary.Count = 1, "", "s")
        End If

    End Sub

    Private Sub DynSpellCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DynSpellCheck.CheckedChanged
        SessionNote.SpellCheck().Settings.ShowMistakes = DynSpellCheck.Checked
    End Sub

    Private Sub SpellCheckControlAdded(ByVal sender As Object, ByVal e As SpellCheckControlExtension.SpellCheckControlAddedRemovedEventArgs)
        ' Each handler added here must be matched by the RemoveHandler below, or a removed control
        ' keeps calling this form.
        AddHandler SpellCheckControlExtension.SpellCheckControls(e.Control).SpellCheckErrorPaint, AddressOf SpellCheckErrorPaint
    End Sub

    Private Sub SpellCheckControlRemoved(ByVal sender As Object, ByVal e As SpellCheckControlExtension.SpellCheckControlAddedRemovedEventArgs)

        ' The lookup runs only for a control still in the map.
        If SpellCheckControlExtension.SpellCheckControls.ContainsKey(e.Control) Then
            RemoveHandler SpellCheckControlExtension.SpellCheckControls(e.Control).SpellCheckErrorPaint, AddressOf SpellCheckErrorPaint
        End If
    End Sub

    Private Sub PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument.BeginPrint
        ' BeginPrint fires for every job, including previews. Resetting here makes each print or
        ' preview start from character 0.
        checkPrint = 0
    End Sub

    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage
        Try
            ' The return value is used as the offset of the next character to print. Printing
            ' continues while it is below TextLength.
            checkPrint = PrintStuff.PrintStuff.PrintPage(SessionNote.Handle, checkPrint, SessionNote.TextLength, e)
            If checkPrint < SessionNote.TextLength Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If
        Catch
            MsgBox("An Error occured trying to print:" & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)
        End Try
    End Sub

    Private Sub PageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        Try
            PageSetupDialog.ShowDialog()
        Catch
            MsgBox("An Error occured in Page Setup:" & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)
        End Try
    End Sub

    Private Sub Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If PrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument.Print()
        End If
    End Sub

    Private Sub PrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            PrintPreviewDialog.ShowDialog()
        Catch
            MsgBox("An Error occured in Preview generation:" & Environment.NewLine & Err().Description, ErrorMsgBoxStyle)
        End Try
    End Sub

End Class
