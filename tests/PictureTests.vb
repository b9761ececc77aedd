Imports LabBook

''' <summary>
''' Tests for clipboard images, linked files and their captions. These tests share the one main
''' window and DataMngmnt state with the other "UI" classes, and xUnit runs one collection's tests
''' one after another. Each test opens its own page through NewPage, and queues its dialog answers
''' before the click that opens the dialog.
''' </summary>
<Collection("UI")>
Public Class PictureTests
    ' The EXIF ImageDescription (tag 0x010E) that the JPEG holds, read from the file's APP1 segment.
    Private Shared Function Caption(ByVal jpeg As String) As String
        ' Decoding as ASCII gives one character per byte, so a character index found in text is
        ' also a byte offset into bytes.
        Dim bytes As Byte() = IO.File.ReadAllBytes(jpeg)
        Dim text As String = System.Text.Encoding.ASCII.GetString(bytes)
        Assert.True(text.IndexOf("Exif" & ChrW(0)) > 0, "no EXIF segment")
        ' The TIFF header starts 6 bytes after the match: the four letters, the NUL in the search
        ' string, and one more padding byte.
        Dim tiff As Integer = text.IndexOf("Exif" & ChrW(0)) + 6
        ' "II" marks little-endian byte order; anything else is read as big-endian.
        Dim little As Boolean = text.Substring(tiff, 2) = "II"
        Dim read16 = Function(at As Integer) If(little, bytes(at) + 256 * bytes(at + 1), 256 * bytes(at) + bytes(at + 1))
        Dim read32 = Function(at As Integer) If(little, read16(at) + 65536 * read16(at + 2), 65536 * read16(at) + read16(at + 2))
        ' The first IFD's offset is stored at header+4. Like every TIFF offset, it counts from the
        ' start of the header, not the start of the file.
        Dim ifd As Integer = tiff + read32(tiff + 4)
        ' An IFD is a 2-byte entry count followed by 12-byte entries (tag, type, count, value), so
        ' entry 2 starts at ifd+2+24. Only this first IFD is searched, so a caption stored
        ' anywhere else gives Nothing.
        For entry As Integer = 0 To read16(ifd) - 1
            Dim at As Integer = ifd + 2 + 12 * entry
            If read16(at) = &H10E Then
                Dim count As Integer = read32(at + 4)
                ' Values of up to 4 bytes sit in the entry itself. Longer ones are at an offset
                ' from the header, such as the 22 bytes of "Red 'square' {0} \par" plus its NUL.
                Dim start As Integer = If(count <= 4, at + 8, tiff + read32(at + 8))
                ' The count includes the terminating NUL, which TrimEnd removes.
                Return System.Text.Encoding.ASCII.GetString(bytes, start, count).TrimEnd(ChrW(0))
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Each call returns a new 40×30 bitmap filled with red, so every use gets its own image.
    ''' </summary>
    Private Shared Function Red() As Bitmap
        Dim picture As New Bitmap(40, 30)
        Using g As Graphics = Graphics.FromImage(picture)
            g.Clear(Color.Red)
        End Using
        Return picture
    End Function

    Private Shared Sub NewPage(ByVal main As RecordingSession, ByVal name As String)
        Ui.Run(Sub()
                   DataMngmnt.NoteBook_FileName = IO.Path.Combine(Ui.Profile, name & ".txt")
                   ' A record number one past the last starts a new page. InitializeLinks prepares
                   ' that record's link storage before any link is added, and CommitNote stores
                   ' the page note before the test links anything.
                   DataMngmnt.CurrRecordDisplayed = DataMngmnt.NBRecords + 1
                   main.ClearRecord()
                   DataMngmnt.SessionRecords(DataMngmnt.CurrRecordDisplayed).InitializeLinks()
                   main.SessionNote.Text = "Pictures of " & name
                   main.CommitNote()
               End Sub)
    End Sub

    <Fact>
    Public Sub ClipboardImageIsLinkedAsJpegWithItsCaptionAndAsGif()
        Dim main As RecordingSession = Ui.Main()
        NewPage(main, "clip")
        ' Format 0 should give the JPEG link and format 1 the GIF link, as the assertions on
        ' Links(1) and Links(2) expect.
        For Each format As Integer In {0, 1}
            Dim index As Integer = format
            Ui.Run(Sub()
                       Clipboard.SetImage(Red())
                       main.DoClipLink.PerformClick()
                       Dim view As PictureView = Global.LabBook.My.MyProject.Forms.PictureView
                       Assert.True(view.Visible)
                       ' Mono's clipboard says it holds the image but gives none back: the
                       ' window gets it as the clipboard would have given it.
                       view.Im.Image = Red()
                       view.PicFormats.SelectedIndex = index
                       ' The caption holds double quotes, braces and a backslash word. The
                       ' assertions expect the double quotes to come back as single quotes and the
                       ' rest unchanged.
                       view.PicCaption.Text = "Red ""square"" {" & index & "} \par"
                       view.Linkit.PerformClick()
                   End Sub)
        Next
        Dim page As DataMngmnt.RecordInfo = DataMngmnt.SessionRecords(DataMngmnt.CurrRecordDisplayed)
        Assert.Equal(2S, page.NLINKS)
        Assert.Matches("clip_ClipImage_[\d.]+\.jpg$", page.Links(1))
        Assert.Equal("Red 'square' {0} \par", Caption(page.Links(1)))
        Assert.EndsWith(".gif", page.Links(2))
        ' Loading the GIF back checks its real encoding, not only its extension.
        Assert.Equal(Drawing.Imaging.ImageFormat.Gif.Guid, Image.FromFile(page.Links(2)).RawFormat.Guid)
        ' A GIF carries no EXIF, so its caption is checked in the page note instead, with the
        ' brace and backslash escaped in the pattern.
        Assert.Matches("Clipboard Link- .* -> Red 'square' \{1} \\par", Ui.Run(Function() main.SessionNote.Text))
    End Sub

    <Fact>
    Public Sub LinkedFilesAreSteppedShownRecaptionedAndDeleted()
        Dim main As RecordingSession = Ui.Main()
        NewPage(main, "links")
        Dim photo As String = IO.Path.Combine(Ui.Profile, "photo.jpg")
        Dim data As String = IO.Path.Combine(Ui.Profile, "data.csv")
        Ui.Run(Sub() Red().Save(photo, Drawing.Imaging.ImageFormat.Jpeg))
        IO.File.WriteAllText(data, "1,2")
        For Each link As String() In {New String() {photo, "First photo"}, New String() {data, "The numbers"}}
            Dim answer As String() = link
            ' The file dialog takes the path and the input box takes the caption. Queuing both
            ' before the click lets the single LinkAFile click answer each window as it opens.
            Ui.FileAnswers.Enqueue(answer(0))
            Ui.AnswerInput(answer(1))
            Ui.Run(Sub() main.LinkAFile.PerformClick())
        Next
        Assert.Contains("Link Comment: ", Ui.Run(Function() main.SessionNote.Text))
        Assert.Contains("file://" & data, Ui.Run(Function() main.SessionNote.Text))
        Dim view As LinkView = Ui.Run(Function()
                                          main.ViewCurLinks.PerformClick()
                                          Return Global.LabBook.My.MyProject.Forms.LinkView
                                      End Function)
        ' The view opens on the last link, the CSV file, which it cannot show as a picture, so it
        ' reports that in a message box.
        Assert.Contains("not supported for display", Ui.TakeMessages())
        ' With the acquisition server connected, the recaptioned photo is also copied to its data folder.
        Dim server As ConnectToCheetah = CheetahTests.Connect()
        Ui.Run(Sub()
                   Assert.Equal("The numbers", view.LinkCaption.Text)
                   view.PrevLink.PerformClick()
                   Assert.Equal("First photo", view.LinkCaption.Text)
                   Assert.NotNull(view.LinkIm.Image)
                   DataMngmnt.CopyLinkImageFile = True
                   view.LinkCaption.Text = "Renamed photo"
                   view.LinkUpdate.PerformClick()
               End Sub)
        Dim folder As String = ""
        server.mNetComClient.SendCommand("-GetDataDirectory", folder)
        Ui.Run(Sub()
                   ' The flag is reset before disconnecting so that later tests do not copy link
                   ' images.
                   DataMngmnt.CopyLinkImageFile = False
                   server.DisconnectBtn_Click(Nothing, EventArgs.Empty)
               End Sub)
        Assert.Equal("Renamed photo", Caption(photo))
        ' The reply is used from its third character on as the folder path.
        Assert.Equal("Renamed photo", Caption(IO.Path.Combine(folder.Substring(2), "photo.jpg")))
        Assert.Equal("Renamed photo", DataMngmnt.SessionRecords(DataMngmnt.CurrRecordDisplayed).LinksCaptions(1))
        Ui.Run(Sub()
                   ' Deleting the shown photo, link 1, shifts the CSV down to Links(1), and the
                   ' view moves on to it.
                   view.DeleteLink.PerformClick()
                   Assert.Equal("The numbers", view.LinkCaption.Text)
                   view.Close()
               End Sub)
        Assert.Equal(1S, DataMngmnt.SessionRecords(DataMngmnt.CurrRecordDisplayed).NLINKS)
        Assert.Equal(data, DataMngmnt.SessionRecords(DataMngmnt.CurrRecordDisplayed).Links(1))
        Assert.Equal("1", Ui.Run(Function() main.NbLinksLbl.Text))
    End Sub
End Class

''' <summary>
''' Opens the webcam window, checks the listed camera and compressor, records for about 600 ms, and
''' checks the size of the movie file.
''' </summary>
<Collection("UI")>
Public Class WebcamTests
    <Fact>
    Public Sub WebcamListsCamerasPreviewsAndRecordsAMovie()
        Dim main As RecordingSession = Ui.Main()
        Dim movie As String = IO.Path.Combine(Ui.Profile, "session")
        Dim cam As MainWebCam = Ui.Run(Function()
                                           main.TakeWebcamPicturesToolStripMenuItem.PerformClick()
                                           Return Global.LabBook.My.MyProject.Forms.MainWebCam
                                       End Function)
        Ui.Run(Sub()
                   Assert.Equal("Stand-in Camera", cam.CameraList.Text)
                   Assert.Equal("DV Video Encoder", cam.CompressorList.Text)
                   Assert.True(DataMngmnt.WebCamOn)
               End Sub)
        ' The save dialog is answered with a path without an extension; the recording is expected
        ' at that path with .wmv appended.
        Ui.FileAnswers.Enqueue(movie)
        Ui.Run(Sub() cam.StartRec.PerformClick())
        Assert.True(Ui.Run(Function() cam.RecStatus.Visible))
        Ui.Pump(600)
        Ui.Run(Sub() cam.StopRec.PerformClick())
        Dim recorded As Long = New IO.FileInfo(movie & ".wmv").Length
        ' The file must be larger than 230,400 bytes (320×240×3, one 24-bit 320×240 frame). The
        ' failure message shows the actual size.
        Assert.True(recorded > 320 * 240 * 3, CStr(recorded))
        Assert.False(Ui.Run(Function() cam.RecStatus.Visible))
        Ui.Run(Sub() cam.Close())
    End Sub
End Class
