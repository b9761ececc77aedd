Imports LabBook

Module Notebooks
    ''' <summary>A saved notebook of two pages with titles, plain and bold text, and a linked data file on page 2.</summary>
    Public Function MakeNotebook(ByVal main As RecordingSession, ByVal name As String) As String
        ' Both files go in the test profile folder. The CSV exists before it is linked, so the
        ' saved link points at a real file.
        Dim path As String = IO.Path.Combine(Ui.Profile, name & ".txt")
        Dim linked As String = IO.Path.Combine(Ui.Profile, name & "-data.csv")
        IO.File.WriteAllText(linked, "1,2,3")
        Ui.Run(Sub()
                   ' The record count is reset to 0 so the two pages are built from nothing under
                   ' the given file name.
                   DataMngmnt.NoteBook_FileName = path
                   DataMngmnt.NBRecords = 0
                   For page As Short = 1 To 2
                       DataMngmnt.CurrRecordDisplayed = page
                       main.ClearRecord()
                       main.TiTleBox.Text = "Title " & page
                       main.SessionNote.Text = "Plain line " & page & vbLf
                       ' The caret is moved to the end so the bold font applies only to the text
                       ' inserted next, not to the plain line.
                       main.SessionNote.SelectionStart = main.SessionNote.TextLength
                       main.SessionNote.SelectionFont = New Font(main.SessionNote.Font, FontStyle.Bold)
                       main.SessionNote.SelectedText = "Bold words " & page
                       main.CommitNote()
                   Next
                   ' The link lists are indexed from 1, as the pages are. The link is written
                   ' straight into record 2 before saving.
                   DataMngmnt.SessionRecords(2).NLINKS = 1
                   DataMngmnt.SessionRecords(2).Links(1) = linked
                   DataMngmnt.SessionRecords(2).LinksCaptions(1) = "Raw data"
                   ' AutoSave_NoteBook writes the notebook to NoteBook_FileName, the path this
                   ' function returns.
                   main.AutoSave_NoteBook()
               End Sub)
        ' Messages from building and saving are discarded so each test sees only its own.
        Ui.TakeMessages()
        Return path
    End Function
End Module

<Collection("UI")>
Public Class NotebookTests
    <Fact>
    Public Sub SavedNotebookReopensWithItsPagesTitlesAndLinks()
        Dim main As RecordingSession = Ui.Main()
        Dim path As String = MakeNotebook(main, "book")
        ' The saved file's first line must start with the "Ver1.2",6, header.
        Assert.StartsWith("""Ver1.2"",6,", IO.File.ReadAllLines(path)(0))
        Ui.Run(Sub()
                   ' The fields the file holds are blanked in memory, so the values checked after
                   ' opening can only come from the file.
                   DataMngmnt.NBRecords = 0
                   DataMngmnt.SessionRecords(1).Title = ""
                   DataMngmnt.SessionRecords(2).NLINKS = 0
                   DataMngmnt.SessionRecords(2).Notes = ""
                   main.Open_GivenNotebook(path)
               End Sub)
        Dim messages As String = Ui.TakeMessages()
        ' "rror" matches both "Error" and "error".
        Assert.DoesNotContain("rror", messages)
        Assert.Equal(2, DataMngmnt.NBRecords)
        Assert.Equal("Title 1", DataMngmnt.SessionRecords(1).Title.Trim())
        Assert.Contains("Bold words 2", DataMngmnt.SessionRecords(2).Notes)
        Assert.Equal(IO.Path.Combine(Ui.Profile, "book-data.csv"), DataMngmnt.SessionRecords(2).Links(1))
        Assert.Equal("Raw data", DataMngmnt.SessionRecords(2).LinksCaptions(1))
        ' Opening a notebook leaves a ".Lock" file beside it, which is removed here.
        Ui.Run(Sub() IO.File.Delete(path & ".Lock"))
    End Sub

    <Fact>
    Public Sub OldFormatNotebookOfManyOneLinePagesOpensAndANameDifferingInCaseTakesItsRecentEntry()
        Dim main As RecordingSession = Ui.Main()
        Dim path As String = IO.Path.Combine(Ui.Profile, "old.txt")
        ' The old format is a page count line followed by one line per page. Each page line holds
        ' its number, two #date# values, one quoted text and 0. That quoted text ends up as both
        ' the page title and its notes.
        Dim lines As New List(Of String) From {"120"}
        For page As Integer = 1 To 120
            lines.Add(page & ",#2026-01-02 10:00:00#,#2026-01-02 10:00:00#,""" & If(page = 1, "ab", "Page " & page & " notes") & """,0")
        Next
        IO.File.WriteAllLines(path, lines)
        ' A second copy is named in upper case so the two names differ only in case.
        IO.File.Copy(path, IO.Path.Combine(Ui.Profile, "OLD.txt"), True)
        Ui.TakeMessages()
        For Each name As String In {"old.txt", "OLD.txt"}
            Ui.Run(Sub() main.Open_GivenNotebook(IO.Path.Combine(Ui.Profile, name)))
            Assert.DoesNotContain("rror", Ui.TakeMessages())
            Assert.Equal(120, DataMngmnt.NBRecords)
            Assert.Equal("ab", DataMngmnt.SessionRecords(1).Title.Trim())
            Assert.Equal("Page 120 notes", DataMngmnt.SessionRecords(120).Title.Trim())
            Assert.Contains("Page 2 notes", DataMngmnt.SessionRecords(2).Notes)
            ' Each open leaves its own lock file, named after the exact name that was opened.
            IO.File.Delete(IO.Path.Combine(Ui.Profile, name & ".Lock"))
        Next
        ' After both opens, the recent list's first entry names "/OLD.txt", and no entry is left
        ' for "/old.txt". The second name replaced the first rather than adding a second entry.
        Dim recent As String() = Ui.Run(Function() main.mnuRecent.DropDownItems.Cast(Of ToolStripItem).Select(Function(m) m.Text).ToArray())
        Assert.EndsWith("/OLD.txt", recent.First(Function(m) m.StartsWith("&1 ")))
        Assert.DoesNotContain(recent, Function(m) m.EndsWith("/old.txt"))
    End Sub

    <Fact>
    Public Sub LinkedFileMovedWithItsNotebookIsFoundInTheNotebookFolder()
        ' The link names a folder that does not exist. Given True, GetFileLocation must find a
        ' file of the same name in the notebook's own folder.
        Dim folder As String = IO.Path.Combine(Ui.Profile, "moved")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "trace.csv"), "1,2")
        Ui.Main()
        Dim found As String = Ui.Run(Function()
                                         DataMngmnt.NoteBook_FileName = IO.Path.Combine(folder, "book.txt")
                                         Dim location As String = DataMngmnt.GetFileLocation("/old/place/trace.csv", True)
                                         ' The notebook name is reset to "" so later tests do not
                                         ' inherit the moved folder.
                                         DataMngmnt.NoteBook_FileName = ""
                                         Return location
                                     End Function)
        Assert.Equal(IO.Path.Combine(folder, "trace.csv"), found)
    End Sub
End Class

<Collection("UI")>
Public Class NotebookMenuTests
    <Fact>
    Public Sub NewSaveSaveAsRecentFilesAndOpenThroughTheFileMenu()
        Dim main As RecordingSession = Ui.Main()
        Dim first As String = IO.Path.Combine(Ui.Profile, "menu-a")
        Dim second As String = IO.Path.Combine(Ui.Profile, "menu-b.txt")
        ' FileAnswers queues the path the next file dialog hands back. The name has no extension,
        ' and New adds ".txt".
        Ui.FileAnswers.Enqueue(first)
        Ui.Run(Sub() main.FileNew.PerformClick())
        Assert.Equal(first & ".txt", DataMngmnt.NoteBook_FileName)
        Ui.Run(Sub()
                   main.TiTleBox.Text = "Menu page"
                   main.SessionNote.Text = "Written through the menus"
                   main.LBFileSave.PerformClick()
               End Sub)
        Assert.Contains("Written through the menus", IO.File.ReadAllText(first & ".txt"))
        ' The autosave timer is cut to 200 ms so it fires within the 700 ms pump, then restored.
        ' The file must then hold the unsaved text.
        Dim interval As Integer = Ui.Run(Function()
                                             main.SessionNote.Text = "Kept by the autosave"
                                             Dim was As Integer = main.SaveTimer.Interval
                                             main.SaveTimer.Interval = 200
                                             Return was
                                         End Function)
        Ui.Pump(700)
        Ui.Run(Sub() main.SaveTimer.Interval = interval)
        Assert.Contains("Kept by the autosave", IO.File.ReadAllText(first & ".txt"))
        ' The first file is given back its menu text before Save As, so both files start out the
        ' same.
        Ui.Run(Sub()
                   main.SessionNote.Text = "Written through the menus"
                   main.LBFileSave.PerformClick()
               End Sub)
        Ui.FileAnswers.Enqueue(second)
        ' Save As puts the second file at the top of the recent list, shortened as "&1 ...", with
        ' the first file below it.
        Ui.Run(Sub() main.FileSaveAs.PerformClick())
        Assert.Contains("Written through the menus", IO.File.ReadAllText(second))
        Dim recent As ToolStripItem() = Ui.Run(Function() main.mnuRecent.DropDownItems.Cast(Of ToolStripItem).ToArray())
        Assert.StartsWith("&1 ...", recent(0).Text)
        Assert.EndsWith("menu-b.txt", recent(0).Text)
        Assert.EndsWith("menu-a.txt", recent(1).Text)
        ' This text is saved only to the second file. Opening the first file must show its older
        ' text, and the recent item must bring back the second file's text and title.
        Ui.Run(Sub()
                   main.SessionNote.Text = "Only in the second"
                   main.LBFileSave.PerformClick()
               End Sub)
        Ui.FileAnswers.Enqueue(first & ".txt")
        Ui.Run(Sub() main.LBFileOpen.PerformClick())
        Assert.Equal(first & ".txt", DataMngmnt.NoteBook_FileName)
        Assert.Equal("Written through the menus", Ui.Run(Function() main.SessionNote.Text.Trim()))
        Ui.Run(Sub() main.mnuRecent.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text.EndsWith("menu-b.txt")).PerformClick())
        Assert.Equal(second, DataMngmnt.NoteBook_FileName)
        Assert.Equal("Only in the second", Ui.Run(Function() main.SessionNote.Text.Trim()))
        Assert.Equal("Menu page", Ui.Run(Function() main.TiTleBox.Text.Trim()))
        Ui.TakeMessages()
        Ui.Run(Sub()
                   main.SessionNote.Text = "Last words"
                   ' CleanExit saves the current text to the open notebook and leaves a "Temp_"
                   ' copy of it in the profile folder.
                   main.CleanExit()
               End Sub)
        Dim messages As String = Ui.TakeMessages()
        Assert.Contains("Last words", IO.File.ReadAllText(second))
        Assert.True(IO.File.Exists(IO.Path.Combine(Ui.Profile, "Temp_menu-b.txt")), messages)
    End Sub

    <Fact>
    Public Sub WindowTitleNamesANotebookTwoFoldersDownAndTheLastThreePartsOfADeeperOne()
        Dim main As RecordingSession = Ui.Main()
        ' A GUID-named temp folder keeps the shallow path unique and sits just two folders deep.
        Dim shallow As String = IO.Path.Combine(IO.Path.GetTempPath(), "LabBookTitle_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(shallow)
        Ui.FileAnswers.Enqueue(IO.Path.Combine(shallow, "lab"))
        Ui.Run(Sub() main.FileNew.PerformClick())
        ' The window text is cut at " : Template", and both it and the title box must end in
        ' folder/lab.txt.
        Dim ending As String = IO.Path.GetFileName(shallow) & "/lab.txt"
        Assert.EndsWith(ending, Ui.Run(Function() main.Text.Split(New String() {" : Template"}, StringSplitOptions.None)(0)))
        Assert.EndsWith(ending, Ui.Run(Function() main.Title.Text))
        Ui.FileAnswers.Enqueue(IO.Path.Combine(Ui.Profile, "deep"))
        Ui.Run(Sub() main.FileNew.PerformClick())
        ' The profile path is deeper, so only its last three parts are shown after "...". For
        ' deep.txt that is "...share/LabBook/deep.txt".
        Assert.StartsWith("LabBook: ...share/LabBook/deep.txt", Ui.Run(Function() main.Text))
        Assert.Equal("...share/LabBook/deep.txt", Ui.Run(Function() main.Title.Text))
        ' The title box's font is fitted to the box: Mono's Label draws nothing of a text taller than its box.
        Dim needed As Integer = Ui.Run(Function() TextRenderer.MeasureText(main.Title.Text, main.Title.Font).Height)
        ' The measured text height must be at least 1 and must fit inside the box.
        Assert.InRange(needed, 1, Ui.Run(Function() main.Title.ClientSize.Height))
        Ui.TakeMessages()
        IO.Directory.Delete(shallow, True)
    End Sub
End Class

<Collection("UI")>
Public Class ExportTests
    <Fact>
    Public Sub ExportsToRtfHtmlAndRawText()
        Dim main As RecordingSession = Ui.Main()
        Dim path As String = MakeNotebook(main, "export")
        ' A title with RTF's own characters and characters past one byte, a highlighted word, and
        ' a third page with no notes at all.
        Ui.Run(Sub()
                   ' The title mixes RTF's own characters with µ and Ω. The note gets a raw RTF
                   ' colour table and highlight. A third page has no notes and no links.
                   DataMngmnt.SessionRecords(1).Title = "Données {µ} \ Ω"
                   DataMngmnt.SessionRecords(2).Notes = DataMngmnt.SessionRecords(2).Notes.Replace("Bold words 2", "Bold words 2 {\colortbl ;\red255\green0\blue0;\red255\green255\blue0;}\cf1\highlight2 Marked\cf0\highlight0")
                   DataMngmnt.NBRecords = 3
                   DataMngmnt.SessionRecords(3).Title = "Empty"
                   DataMngmnt.SessionRecords(3).Notes = ""
                   DataMngmnt.SessionRecords(3).NLINKS = 0
               End Sub)
        ' Full HTML export needs Word registered: the key is made for this test alone where it is missing.
        Dim hadWord As Boolean = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("word.application") IsNot Nothing
        If Not hadWord Then Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("word.application").Close()
        Try
            Ui.Run(Sub()
                       ' All four exports run in one UI call, each writing a file named after the
                       ' notebook.
                       main.ExportRTF.PerformClick()
                       main.SimpleToolStripMenuItem.PerformClick()
                       main.FullToolStripMenuItem.PerformClick()
                       main.ExportToRawTextToolStripMenuItem.PerformClick()
                   End Sub)
        Finally
            If Not hadWord Then Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey("word.application")
        End Try
        Dim messages As String = Ui.TakeMessages()
        Assert.DoesNotContain("rror", messages)
        Dim rtf As String = IO.File.ReadAllText(path.Replace(".txt", ".rtf"))
        Assert.StartsWith("{\rtf1", rtf)
        Assert.Matches("Title 2[\s\S]*\\b[\s\S]*Bold words 2", rtf)
        ' Equal counts of "{" and "}" show that the exported groups, including the raw one from
        ' the notes, are balanced.
        Assert.Equal(rtf.Count(Function(c) c = "{"c), rtf.Count(Function(c) c = "}"c))
        ' The link is written by file name alone, since the data file sits beside the notebook.
        Assert.Contains("HYPERLINK ""export-data.csv""", rtf)
        Assert.Contains("Donn" & ChrW(233) & "es \{" & ChrW(181) & "\} \\ \u937? :", IO.File.ReadAllText(path.Replace(".txt", ".rtf"), Text.Encoding.GetEncoding(28591)))
        ' The colour table entries are split out in order. Entry 0 is RTF colour 1, so if yellow
        ' is the second entry the highlight must read \highlight2.
        Dim colours As String() = Text.RegularExpressions.Regex.Match(rtf, "\{\\colortbl ;([^}]*)}").Groups(1).Value.Split(";"c)
        Assert.Matches("\\highlight" & (Array.IndexOf(colours, "\red255\green255\blue0") + 1) & " Marked", rtf)
        ' A page with no notes still gets its title line in the export.
        Assert.Contains("Empty :", rtf)
        Dim simple As String = IO.File.ReadAllText(path.Replace(".txt", "-simple.html"))
        ' The simple HTML links to page 2's anchor and shows the linked file under its caption.
        Assert.Contains("<A HREF=#P2>", simple)
        Assert.Contains("Bold words 1", simple)
        Assert.Contains("<a href=""export-data.csv"">Raw data</a>", simple)
        Dim full As String = IO.File.ReadAllText(path.Replace(".txt", "-full.html"))
        Assert.Matches("<b>[^<]*Bold words 2", full)
        Dim raw As String = IO.File.ReadAllText(path.Replace(".txt", "-RawTxt.txt"))
        ' Raw text keeps the title's characters unescaped, and the pages appear in order.
        Assert.Matches("Données \{µ} \\ Ω[\s\S]*Plain line 1[\s\S]*Title 2[\s\S]*Bold words 2", raw)
    End Sub

    <Fact>
    Public Sub PackHoldsTheNotebookItsLinksAndConfigFiles()
        Dim main As RecordingSession = Ui.Main()
        Dim path As String = MakeNotebook(main, "pack")
        ' A missing announcement file is named as not found, with no page.
        Dim announce As String = DataMngmnt.Announce_FileName
        DataMngmnt.Announce_FileName = IO.Path.Combine(Ui.Profile, "gone.txt")
        Try
            Ui.Run(Sub() main.PackTheLabBookToolStripMenuItem.PerformClick())
        Finally
            DataMngmnt.Announce_FileName = announce
        End Try
        Dim messages As String = Ui.TakeMessages()
        Assert.Contains("BUT the following links were not found:" & Environment.NewLine & IO.Path.Combine(Ui.Profile, "gone.txt"), messages)
        Assert.DoesNotContain("rror", messages)
        ' Single demands exactly one pack archive. It must hold the notebook, its linked CSV and
        ' the two config files.
        Dim zip As String = IO.Directory.GetFiles(Ui.Profile, "pack_*.zip").Single()
        Using archive = IO.Compression.ZipFile.OpenRead(zip)
            Dim names As String() = archive.Entries.Select(Function(e) e.Name).ToArray()
            Assert.Contains("pack.txt", names)
            Assert.Contains("pack-data.csv", names)
            Assert.Contains("LBConfig.txt", names)
            Assert.Contains("ButtonConfig.txt", names)
        End Using
    End Sub

    <Fact>
    Public Sub PropertiesDescribeTheNotebook()
        Dim main As RecordingSession = Ui.Main()
        Dim path As String = MakeNotebook(main, "props")
        ' Picking CS_NumberOfProcessors and then OS_LocalDateTime leaves both values in the shown
        ' text, together with the page and link counts and the file name.
        Dim text As String = Ui.Run(Function()
                                        main.LabBookPropertiesToolStripMenuItem.PerformClick()
                                        Dim props As LBProperties = Global.LabBook.My.MyProject.Forms.LBProperties
                                        props.SysProps.SelectedItem = "CS_NumberOfProcessors"
                                        props.SysProps.SelectedItem = "OS_LocalDateTime"
                                        Dim shown As String = props.Props.Text
                                        props.Close()
                                        Return shown
                                    End Function)
        Assert.Contains("Number of Pages:  2", text)
        Assert.Contains("Total Number of Links:  1", text)
        Assert.Contains("props.txt", text)
        Assert.Contains(Environment.ProcessorCount.ToString(), text)
        Assert.Contains(Today.ToLongDateString(), text)
    End Sub
End Class

<Collection("UI")>
Public Class FindAndReplaceTests
    <Fact>
    Public Sub FindNextReplaceAndReplaceAllOnThePage()
        Dim main As RecordingSession = Ui.Main()
        MakeNotebook(main, "find")
        Dim find As FindAndReplace = Ui.Run(Function()
                                                ' Page 1 is shown and its note replaced, so the
                                                ' search runs over known text.
                                                DataMngmnt.CurrRecordDisplayed = 1
                                                main.DisplayRecord(1)
                                                main.SessionNote.Text = "cat dog cat bird cat"
                                                main.FindReplaceMenuItem.PerformClick()
                                                Dim f As FindAndReplace = Global.LabBook.My.MyProject.Forms.FindAndReplace
                                                f.FindBox.Text = "cat"
                                                Return f
                                            End Function)
        ' In "cat dog cat bird cat", the three finds select 0, 8 and 17, each 3 long. A fourth
        ' FindNext reports that nothing more was found.
        Dim found As List(Of String) = Ui.Run(Function()
                                                   Dim selections As New List(Of String)
                                                   For n As Integer = 1 To 3
                                                       find.FindNext.PerformClick()
                                                       selections.Add(main.SessionNote.SelectionStart & "+" & main.SessionNote.SelectionLength)
                                                   Next
                                                   find.FindNext.PerformClick()
                                                   Return selections
                                               End Function)
        Assert.Equal({"0+3", "8+3", "17+3"}, found)
        Assert.Contains("The text cat was not found on this page.", Ui.TakeMessages())
        Ui.Run(Sub()
                   ' After the not-found message, FindNext starts again from the top, so Replace
                   ' changes only the first cat.
                   find.FindNext.PerformClick()
                   find.ReplaceBox.Text = "fox"
                   find.Replace.PerformClick()
               End Sub)
        Assert.StartsWith("fox dog cat bird cat", Ui.Run(Function() main.SessionNote.Text))
        ' Replace All keeps the text typed since the page was last saved.
        Ui.Run(Sub()
                   ' The note is set without CommitNote. Replace All must still count 3 matches
                   ' and store the result into record 1's notes.
                   main.SessionNote.Text = "cat dog cat bird cat"
                   find.ReplaceBox.Text = "cow"
                   find.ReplaceAll.PerformClick()
               End Sub)
        Assert.Contains("Found 3 occurrence(s)", Ui.TakeMessages())
        Assert.StartsWith("cow dog cow bird cow", Ui.Run(Function() main.SessionNote.Text))
        Assert.Contains("cow dog cow bird cow", DataMngmnt.SessionRecords(1).Notes)
        ' Replace goes on after the text it put in, even when that holds the search text.
        Ui.Run(Sub()
                   main.SessionNote.Text = "cow dog cow"
                   ' With WholeWord off, FindNext selects the cow at 0. The first Replace gives
                   ' "big cow dog cow" and moves to the cow at 12. The second gives "big cow dog
                   ' big cow", and the third finds nothing after it.
                   find.WholeWord.Checked = False
                   find.FindBox.Text = "cow"
                   find.ReplaceBox.Text = "big cow"
                   find.FindNext.PerformClick()
                   find.Replace.PerformClick()
                   find.Replace.PerformClick()
                   find.Replace.PerformClick()
               End Sub)
        Assert.StartsWith("big cow dog big cow", Ui.Run(Function() main.SessionNote.Text))
        Ui.Run(Sub()
                   find.FindBox.Text = "zebra"
                   find.FindNext.PerformClick()
               End Sub)
        Assert.Contains("The text zebra was not found on this page.", Ui.TakeMessages())
        ' A search of the whole book whose pages are all empty ends after one pass.
        Ui.Run(Sub()
                   ' Both pages are emptied and committed before the whole-book search for
                   ' "zebra", which must end rather than loop over the pages.
                   For page As Short = 1 To 2
                       DataMngmnt.CurrRecordDisplayed = page
                       main.DisplayRecord(page)
                       main.SessionNote.Text = ""
                       main.CommitNote()
                   Next
                   find.EntireLabBook.Checked = True
                   find.FindNext.PerformClick()
                   find.Close()
               End Sub)
    End Sub
End Class

<Collection("UI")>
Public Class CalendarTests
    <Fact>
    Public Sub CalOnTheNewPageShowsTheCalendarAndTodayPickedTwiceShowsPageOneThenPageTwo()
        Dim main As RecordingSession = Ui.Main()
        MakeNotebook(main, "calendar")
        Ui.Run(Sub()
                   ' From page 2, ViewNext opens a new page 3. Showing the calendar must keep page
                   ' 3 and its typed text.
                   DataMngmnt.CurrRecordDisplayed = 2
                   main.DisplayRecord(2)
                   main.ViewNext.PerformClick()
                   main.SessionNote.Text = "Typed on the new page"
                   main.Caldr.PerformClick()
               End Sub)
        Assert.True(Ui.Run(Function() main.Calendar.Visible))
        Assert.Equal("3", Ui.Run(Function() main.RecNB.Text))
        Assert.Equal("Typed on the new page", Ui.Run(Function() main.SessionNote.Text))
        ' Each pick sets today's date and raises the calendar's OnDateSelected by name, then reads
        ' back the title of the page that was shown.
        Dim pickToday As Func(Of String) = Function() Ui.Run(Function()
                                                                 main.Calendar.SetDate(Today)
                                                                 Ui.Raise(main.Calendar, "OnDateSelected", New DateRangeEventArgs(Today, Today))
                                                                 Return main.TiTleBox.Text.Trim()
                                                             End Function)
        ' Both saved pages carry today's date, so the first pick shows page 1 and picking the same
        ' date again moves on to page 2.
        Assert.Equal("Title 1", pickToday())
        Assert.Equal("Title 2", pickToday())
        ' Leaving page 3 stores its typed text into record 3.
        Assert.Contains("Typed on the new page", DataMngmnt.SessionRecords(3).Notes)
        ' A second click of Caldr hides the calendar.
        Ui.Run(Sub() main.Caldr.PerformClick())
        Assert.False(Ui.Run(Function() main.Calendar.Visible))
    End Sub
End Class
