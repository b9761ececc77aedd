Imports LabBook

<Collection("UI")>
Public Class StartTests
    <Fact>
    Public Sub FirstStartCreatesTheProfileAndTheMainWindow()
        Dim form As RecordingSession = Ui.Main()
        Dim messages As String = Ui.StartMessages
        Assert.True(messages.Contains("new user profile was created"), messages)
        Assert.True(IO.File.Exists(IO.Path.Combine(Ui.Profile, "LBConfig.txt")))
        Assert.Equal(IO.Path.Combine(Ui.Profile, "LBConfig.txt").Replace("/", "\"), DataMngmnt.LBConfig_FileName.Replace("/", "\"))
        Ui.Run(Sub()
                   Assert.True(form.Visible)
                   Assert.Equal("1) Start", form.User(0).Text)
                   Assert.True(form.User(3).Visible)
                   Assert.False(form.User(4).Visible)
               End Sub)
        Assert.DoesNotContain("ERROR", messages)
    End Sub
End Class
