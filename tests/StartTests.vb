Imports LabBook

''' <summary>
''' Tests for the first start on the tests' fresh profile. Ui.Main keeps the messages from the
''' window's first show in StartMessages, so this check holds whichever UI test ran first.
''' </summary>
<Collection("UI")>
Public Class StartTests
    <Fact>
    Public Sub FirstStartCreatesTheProfileAndTheMainWindow()
        Dim form As RecordingSession = Ui.Main()
        Dim messages As String = Ui.StartMessages
        Assert.True(messages.Contains("new user profile was created"), messages)
        Assert.True(IO.File.Exists(IO.Path.Combine(Ui.Profile, "LBConfig.txt")))
        ' Both sides swap / for \ so the comparison does not depend on the separator the path was
        ' built with.
        Assert.Equal(IO.Path.Combine(Ui.Profile, "LBConfig.txt").Replace("/", "\"), DataMngmnt.LBConfig_FileName.Replace("/", "\"))
        Ui.Run(Sub()
                   Assert.True(form.Visible)
                   ' The first button is captioned 1) Start; User(3) must be shown and User(4)
                   ' hidden.
                   Assert.Equal("1) Start", form.User(0).Text)
                   Assert.True(form.User(3).Visible)
                   Assert.False(form.User(4).Visible)
               End Sub)
        Assert.DoesNotContain("ERROR", messages)
    End Sub
End Class

<Collection("UI")>
Public Class SecondStartTests
    <Fact>
    Public Sub SecondStartOnTheSameProfileShowsNoMessage()
        Ui.Main()
        Ui.TakeMessages()
        Ui.Run(Sub()
                   ' A second RecordingSession is built by hand on the same profile; its title
                   ' must name the config file it loaded.
                   Dim again As New RecordingSession()
                   again.Show()
                   Assert.Contains("LBConfig.txt", again.Text)
                   again.Dispose()
               End Sub)
        ' The test host's own arguments are on the command line, which the program takes as a notebook to open.
        Dim messages As String
        SyncLock Ui.Messages
            ' Index (1) needs the host to pass at least one argument. Messages naming that
            ' argument are dropped, and any other message fails the check.
            messages = String.Join(vbLf, Ui.Messages.Where(Function(m) Not m.Contains(Environment.GetCommandLineArgs()(1))))
        End SyncLock
        Ui.TakeMessages()
        Assert.True(messages = "", messages)
    End Sub

    <Fact>
    Public Sub AMissingConfigFileIsRestoredFromTheArchiveInTheProfile()
        Ui.Main()
        Dim config As String = IO.Path.Combine(Ui.Profile, "LBConfig.txt")
        IO.File.Delete(config)
        ' The restore relies on this archive in the profile. Messages are cleared next so that
        ' only the second start's messages are checked.
        Assert.True(IO.File.Exists(IO.Path.Combine(Ui.Profile, "AllDocs.zip")))
        Ui.TakeMessages()
        Ui.Run(Sub()
                   Dim again As New RecordingSession()
                   again.Show()
                   again.Dispose()
               End Sub)
        Assert.True(IO.File.Exists(config))
        Assert.DoesNotContain("User Profile ERROR", Ui.TakeMessages())
    End Sub
End Class
