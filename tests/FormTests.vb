Imports LabBook

<Collection("UI")>
Public Class FormTests
    <Fact>
    Public Sub FormIsDefinedBuiltFilledToThePageTheDataFileAndExcel()
        Dim main As RecordingSession = Ui.Main()
        Dim definition As String = IO.Path.Combine(Ui.Profile, "weighing")
        ' The path has no extension; the New button writes the file with ".txt" added.
        Ui.FileAnswers.Enqueue(definition)
        Dim editor As EditConfig = Ui.Run(Function()
                                              main.DatabaseFormToolStripMenuItem.PerformClick()
                                              Dim e As EditConfig = Global.LabBook.My.MyProject.Forms.EditConfig
                                              e.NewFileBtn.PerformClick()
                                              Return e
                                          End Function)
        ' A new definition starts with the editor's instruction text.
        Assert.StartsWith("# Write your database fields below", IO.File.ReadAllText(definition & ".txt"))
        Dim form As FormInput = Ui.Run(Function()
                                           ' Appended below it come the field count 3, then one
                                           ' field name per line.
                                           editor.EditBox.Text = editor.EditBox.Text & vbLf & "3" & vbLf & "Animal" & vbLf & "Weight" & vbLf & "Remarks"
                                           editor.SaveLoadBtn.PerformClick()
                                           Return Global.LabBook.My.MyProject.Forms.FormInput
                                       End Function)
        Ui.Run(Sub()
                   Assert.True(form.Visible)
                   ' Labels are numbered from 1, so Labels(2) is the second field, Weight.
                   Assert.Equal("2.  Weight:", DataMngmnt.Labels(2).Text)
                   form.RecInLabBook.Checked = True
                   form.SaveToFile.Checked = True
                   form.ExcelSave.Checked = True
                   main.SessionNote.Text = ""
                   For Each entry As String() In {New String() {"R12", "31.5", "calm"}, New String() {"R13", "29.8", "lively"}}
                       ' TextArea is indexed from 1 while entry starts at 0, hence entry(i - 1).
                       For i As Integer = 1 To 3
                           DataMngmnt.TextArea(i).Text = entry(i - 1)
                       Next
                       ' Each A click records the entry to the page, the data file and the
                       ' workbook, then empties the text areas.
                       form.AButton.PerformClick()
                   Next
                   Assert.Equal("", DataMngmnt.TextArea(1).Text)
               End Sub)
        ' The workbook stays open while the form does; on failure the collected messages are
        ' shown.
        Assert.True(DataMngmnt.ExcelOn, Ui.TakeMessages())
        Assert.Matches("1\.  Animal: R12[\s\S]*2\.  Weight: 29\.8", Ui.Run(Function() main.SessionNote.Text))
        ' The data file has a header line plus one line per entry, 1 + 2 = 3 lines; in the header
        ' the label's spaces become underscores, and each row ends with a tab.
        Dim data As String() = IO.File.ReadAllLines(IO.Path.Combine(Ui.Profile, "Data_weighing.txt"))
        Assert.Equal(3, data.Length)
        Assert.StartsWith("Date-Time" & vbTab & "1.__Animal:", data(0))
        Assert.EndsWith("R13" & vbTab & "29.8" & vbTab & "lively" & vbTab, data(2))
        Ui.Run(Sub()
                   ' LastFormMenuItem reopens the form loaded last.
                   main.LastFormMenuItem.PerformClick()
                   Assert.True(Global.LabBook.My.MyProject.Forms.FormInput.Visible)
                   Global.LabBook.My.MyProject.Forms.FormInput.Close()
               End Sub)
        ' Closing the form closed the workbook, which by then holds both rows under its [Data]
        ' section.
        Assert.False(DataMngmnt.ExcelOn)
        Dim sheet As String = IO.File.ReadAllText(IO.Path.Combine(Ui.Profile, "weighing.xlsx"))
        Assert.Matches("\[Data\][\s\S]*Animal:[\s\S]*\tR12\t31\.5\tcalm[\s\S]*\tR13\t29\.8\tlively", sheet)

        ' A second form is defined with New... while the first one is loaded.
        Ui.FileAnswers.Enqueue(IO.Path.Combine(Ui.Profile, "feeding"))
        ' The second definition, feeding, has one field, and its entry must end the last line of
        ' Data_feeding.txt.
        Ui.Run(Sub()
                   main.DatabaseFormToolStripMenuItem.PerformClick()
                   editor = Global.LabBook.My.MyProject.Forms.EditConfig
                   editor.NewFileBtn.PerformClick()
                   editor.EditBox.Text = editor.EditBox.Text & vbLf & "1" & vbLf & "Food"
                   editor.SaveLoadBtn.PerformClick()
                   DataMngmnt.TextArea(1).Text = "seeds"
                   Global.LabBook.My.MyProject.Forms.FormInput.AButton.PerformClick()
                   Global.LabBook.My.MyProject.Forms.FormInput.Close()
               End Sub)
        Assert.DoesNotContain("Unhandled", Ui.TakeMessages())
        Assert.EndsWith("seeds" & vbTab, IO.File.ReadAllLines(IO.Path.Combine(Ui.Profile, "Data_feeding.txt")).Last())
        ' Closing with nothing saved and answering No keeps the form and its workbook open.
        Ui.MessageAnswers.Enqueue(DialogResult.No)
        Ui.Run(Sub()
                   main.LastFormMenuItem.PerformClick()
                   Dim f As FormInput = Global.LabBook.My.MyProject.Forms.FormInput
                   f.ExcelSave.Checked = True
                   f.Close()
                   Assert.True(f.Visible)
                   Assert.True(DataMngmnt.ExcelOn)
                   Ui.MessageAnswers.Enqueue(DialogResult.Yes)
                   f.Close()
               End Sub)
        Assert.False(DataMngmnt.ExcelOn)
    End Sub

    <Fact>
    Public Sub PageTemplateIsMadeSavedAsAnotherAndOpenedInTheEditor()
        Dim main As RecordingSession = Ui.Main()
        ' Paths are given without extension; the files are written with ".txt".
        Dim first As String = IO.Path.Combine(Ui.Profile, "mouse")
        Dim second As String = IO.Path.Combine(Ui.Profile, "rat")
        Ui.FileAnswers.Enqueue(first)
        Ui.Run(Sub()
                   main.TemplateToolStripMenuItem.PerformClick()
                   Dim editor As EditConfig = Global.LabBook.My.MyProject.Forms.EditConfig
                   editor.NewFileBtn.PerformClick()
                   editor.EditBox.Text = editor.EditBox.Text & vbLf & "Mouse:"
                   editor.SaveLoadBtn.PerformClick()
               End Sub)
        Assert.EndsWith("Mouse:", IO.File.ReadAllText(first & ".txt"))
        Dim items As Func(Of String) = Function() String.Join("|", main.PageTemplateToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(m) m.Text))
        ' The new template appears in the page-template menu under a shortened path.
        Assert.Contains(" ...share/LabBook/mouse.txt", Ui.Run(items))
        Ui.FileAnswers.Enqueue(second)
        ' The first queued name answers Save As and the second answers Open, in click order.
        Ui.FileAnswers.Enqueue(first & ".txt")
        Dim opened As String = Ui.Run(Function()
                                          main.TemplateToolStripMenuItem.PerformClick()
                                          Dim editor As EditConfig = Global.LabBook.My.MyProject.Forms.EditConfig
                                          editor.SaveAsBtn.PerformClick()
                                          editor.OpenConfigBtn.PerformClick()
                                          ' The editor's title shows the opened file's full name.
                                          Dim text As String = editor.Text
                                          editor.CancelBtn.PerformClick()
                                          ' No template is chosen afterwards so none stays
                                          ' selected for the steps that follow.
                                          main.NoTemplateToolStripMenuItem.PerformClick()
                                          Return text
                                      End Function)
        Assert.DoesNotContain("Unhandled", Ui.TakeMessages())
        Assert.EndsWith("Mouse:", IO.File.ReadAllText(second & ".txt"))
        Assert.Equal(first & ".txt", opened)
        ' An empty template file is reported and dropped from the menu.
        Dim empty As String = IO.Path.Combine(Ui.Profile, "empty.txt")
        IO.File.WriteAllText(empty, "")
        Ui.Run(Sub()
                   ' The empty file is added to the list directly and then picked from the menu.
                   main.TmplList0.Add(empty)
                   main.PageTemplateToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).First(Function(m) m.Text.EndsWith("empty.txt")).PerformClick()
                   main.NoTemplateToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Contains("Error Reading template file:", Ui.TakeMessages())
        Assert.DoesNotContain("empty.txt", Ui.Run(items))
    End Sub
End Class
