Imports LabBook

<Collection("UI")>
Public Class NotebookTests
    <Fact>
    Public Sub SavedNotebookReopensWithItsPagesTitlesAndLinks()
        Dim main As RecordingSession = Ui.Main()
        Dim path As String = IO.Path.Combine(Ui.Profile, "book.txt")
        Ui.Run(Sub()
                   DataMngmnt.NoteBook_FileName = path
                   DataMngmnt.NBRecords = 0
                   For page As Short = 1 To 2
                       DataMngmnt.CurrRecordDisplayed = page
                       main.ClearRecord()
                       main.TiTleBox.Text = "Page title " & page
                       main.SessionNote.Text = "Text of page " & page
                       main.CommitNote()
                   Next
                   DataMngmnt.SessionRecords(2).NLINKS = 1
                   DataMngmnt.SessionRecords(2).Links(1) = "picture.jpg"
                   DataMngmnt.SessionRecords(2).LinksCaptions(1) = "A caption"
                   main.AutoSave_NoteBook()
               End Sub)
        Assert.StartsWith("""Ver1.2"",6,", IO.File.ReadAllLines(path)(0))
        Ui.TakeMessages()
        Ui.Run(Sub()
                   DataMngmnt.NBRecords = 0
                   DataMngmnt.SessionRecords(1).Title = ""
                   DataMngmnt.SessionRecords(2).NLINKS = 0
                   main.Open_GivenNotebook(path)
               End Sub)
        Dim messages As String = Ui.TakeMessages()
        Assert.DoesNotContain("rror", messages)
        Assert.Equal(2, DataMngmnt.NBRecords)
        Assert.Equal("Page title 1", DataMngmnt.SessionRecords(1).Title.Trim())
        Assert.Contains("Text of page 2", DataMngmnt.SessionRecords(2).Notes)
        Assert.Equal("picture.jpg", DataMngmnt.SessionRecords(2).Links(1))
        Assert.Equal("A caption", DataMngmnt.SessionRecords(2).LinksCaptions(1))
        Ui.Run(Sub() IO.File.Delete(path & ".Lock"))
    End Sub
End Class
