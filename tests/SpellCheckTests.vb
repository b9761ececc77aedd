Imports LabBook
Imports i00SpellCheck

''' <summary>
''' Tests for the note's spell checker: the modal check dialog, live marking of mistakes, and the
''' dictionary editor. Words added here stay in the dictionary file of the shared profile.
''' </summary>
<Collection("UI")>
Public Class SpellCheckTests
    ''' <summary>
    ''' Only the form's direct controls are searched; a Nothing text takes the first control of type
    ''' T. First throws when nothing matches, which fails the test at that step.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal text As String) As T
        Return f.Controls.OfType(Of T)().First(Function(c) text Is Nothing OrElse c.Text = text)
    End Function

    <Fact>
    Public Sub DialogChangesIgnoresAndAddsWords()
        Dim main As RecordingSession = Ui.Main()
        Dim seen As New List(Of String)
        ' The label is read after each step to record which word the dialog has moved on to. The
        ' typed correction replaces speling, Qwzx is ignored and tetrode is added, so the fourth
        ' label is the completion text shown before Close.
        Ui.DialogActions.Enqueue(Sub(f)
                                     seen.Add(Find(Of Label)(f, Nothing).Text)
                                     Find(Of TextBox)(f, Nothing).Text = "spelling"
                                     Find(Of Button)(f, "Change").PerformClick()
                                     seen.Add(Find(Of Label)(f, Nothing).Text)
                                     Find(Of Button)(f, "Ignore").PerformClick()
                                     seen.Add(Find(Of Label)(f, Nothing).Text)
                                     Find(Of Button)(f, "Add").PerformClick()
                                     seen.Add(Find(Of Label)(f, Nothing).Text)
                                     Find(Of Button)(f, "Close").PerformClick()
                                 End Sub)
        Ui.Run(Sub()
                   ' A record number past the last starts a new page, so the note is not mixed
                   ' into an existing record.
                   DataMngmnt.CurrRecordDisplayed = DataMngmnt.NBRecords + 1
                   main.ClearRecord()
                   main.SessionNote.Text = "the speling is Qwzx and tetrode"
                   main.ToolStripSpellCheck.PerformClick()
               End Sub)
        Assert.Equal({"Not in dictionary: speling", "Not in dictionary: Qwzx", "Not in dictionary: tetrode", "The spell check is complete."}, seen)
        Assert.Contains("the spelling is Qwzx and tetrode", Ui.Run(Function() main.SessionNote.Text))
        ' The corrected text must also reach the stored record at index NBRecords, not only the
        ' text box.
        Assert.Contains("the spelling is Qwzx", DataMngmnt.SessionRecords(DataMngmnt.NBRecords).Notes)
        ' Add must write the word into the dictionary file.
        Assert.Contains("tetrode", IO.File.ReadAllLines(DataMngmnt.DicFile))
    End Sub

    <Fact>
    Public Sub AutoSpellCheckMarksMistakesInTheChosenStyle()
        Dim main As RecordingSession = Ui.Main()
        ' Paints only the mistake marks onto a white bitmap, then counts reddish pixels in every
        ' second column of the top 60 rows, where the one first-line mistake is drawn. A pixel
        ' counts when red is above 200 and green and blue are below 230: pure red 255,0,0 counts,
        ' while white 255,255,255 does not.
        Dim marked As Func(Of Integer) = Function()
                                             Dim box As RichTextBox = main.SessionNote
                                             Using bmp As New Bitmap(box.ClientSize.Width, box.ClientSize.Height)
                                                 Using g As Graphics = Graphics.FromImage(bmp)
                                                     g.Clear(Color.White)
                                                     CType(box.SpellCheck(), SpellCheckTextBox).PaintMistakes(g)
                                                 End Using
                                                 Dim count As Integer = 0
                                                 For x As Integer = 0 To bmp.Width - 1 Step 2
                                                     For y As Integer = 0 To Math.Min(bmp.Height, 60) - 1
                                                         Dim p As Color = bmp.GetPixel(x, y)
                                                         If p.R > 200 AndAlso p.G < 230 AndAlso p.B < 230 Then count += 1
                                                     Next
                                                 Next
                                                 Return count
                                             End Using
                                         End Function
        Dim counts As Integer() = Ui.Run(Function()
                                             main.SessionNote.Text = "a wrongg word here " & vbLf
                                             main.DynSpellCheck.Checked = True
                                             ' This is read right after the box is checked, to
                                             ' show that turning on the live check turns mistake
                                             ' display on.
                                             Dim shown As Boolean = main.SessionNote.SpellCheck().Settings.ShowMistakes
                                             main.MistakeStyle.Text = "Boxed In"
                                             Dim boxed As Integer = marked()
                                             main.MistakeStyle.Text = "Opera"
                                             Dim dashed As Integer = marked()
                                             main.DynSpellCheck.Checked = False
                                             ' All four values are gathered on the UI thread and
                                             ' returned together, so the asserts run on the test
                                             ' thread. The values are: display on as 1 or 0, the
                                             ' boxed pixel count, the dashed pixel count, and
                                             ' display after unchecking.
                                             Return {If(shown, 1, 0), boxed, dashed, If(main.SessionNote.SpellCheck().Settings.ShowMistakes, 1, 0)}
                                         End Function)
        Assert.Equal(1, counts(0))
        ' The boxed style must mark more than three times the pixels of the dashed style, and the
        ' dashed style must mark some.
        Assert.True(counts(1) > 3 * counts(2) AndAlso counts(2) > 0, String.Join(",", counts))
        Assert.Equal(0, counts(3))
    End Sub

    <Fact>
    Public Sub EditorAddsAndRemovesWordsAndKeepsThemInTheFile()
        Dim main As RecordingSession = Ui.Main()
        Ui.DialogActions.Enqueue(Sub(f)
                                     Find(Of TextBox)(f, Nothing).Text = "hippocampus"
                                     Find(Of Button)(f, "Add").PerformClick()
                                     Find(Of ListBox)(f, Nothing).SelectedItem = "the"
                                     Find(Of Button)(f, "Remove").PerformClick()
                                     Find(Of Button)(f, "Close").PerformClick()
                                 End Sub)
        ' The count is taken before editing. One word added and one removed leave it unchanged, so
        ' the label must afterwards show this same number.
        Dim before As Integer = Ui.Run(Function() main.SessionNote.SpellCheck().CurrentDictionary.Count)
        Ui.Run(Sub() main.EditTheSpellCheckDictionaryToolStripMenuItem.PerformClick())
        Dim words As String() = IO.File.ReadAllLines(DataMngmnt.DicFile)
        Assert.Contains("hippocampus", words)
        Assert.DoesNotContain("the", words)
        Assert.Equal("Dictionary: " & before & " words", DataMngmnt.DicLabel)
        ' The added word must also pass the live dictionary, not only appear in the file.
        Assert.Equal(Dictionary.SpellCheckWordError.OK, Ui.Run(Function() main.SessionNote.SpellCheck().CurrentDictionary.SpellCheckWord("hippocampus")))
    End Sub
End Class
