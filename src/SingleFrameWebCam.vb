''' <summary>
''' Shows one captured webcam frame scaled to fit its picture box and keeps an unscaled copy in
''' SavedBitmap for saving. The load handler expects picImage to already hold that frame.
''' ResizeBegin records the client size, and ResizeEnd uses it to scale every control by the same
''' ratios. Saving writes the copy to a temporary JPEG, then re-saves it with the caption as its
''' EXIF description. It can also add the file as a link on the current session record and append a
''' link line to the session note.
''' </summary>
Public Class SingleFrameWebCam

    ''' <summary>
    ''' Capture time text, shown in the status bar and reused in the note's link line.
    ''' </summary>
    Dim TimeNow As String
    ''' <summary>
    ''' Client size captured when a resize starts; ResizeEnd divides by it to get the scale ratios.
    ''' </summary>
    Dim WinHeight, WinWidth As Double
    Dim SavedBitmap As Bitmap
    Private Sub FrmImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LinkIt.Checked = True
        Me.AutoName.Checked = True
        TimeNow = RecordingSession.GetTime(False)
        SBar.Text = "Taken at " + TimeNow + " , On: " + DateString

        'resize the image
        Dim b As Bitmap = picImage.Image
        ' The frame is stretched to the box's exact size, so aspect ratio is not kept; for
        ' example, 640x480 drawn into 320x320 is squashed horizontally.
        Dim bmOut As Bitmap = New Bitmap(picImage.Width, picImage.Height)
        bmOut.SetResolution(b.HorizontalResolution, b.VerticalResolution)
        Dim g As Graphics = Graphics.FromImage(bmOut)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        g.DrawImage(b, New Rectangle(0, 0, picImage.Width, picImage.Height), 0, 0, b.Width, b.Height, GraphicsUnit.Pixel)
        g.Dispose()
        picImage.Image = bmOut

        ' b still refers to the original frame, so the clone is unscaled even though the display
        ' was replaced.
        SavedBitmap = b.Clone
    End Sub


    Private Sub FrmImage_ResizeStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        WinHeight = Me.ClientSize.Height
        WinWidth = Me.ClientSize.Width
    End Sub

    Private Sub FrmImage_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim CurrWinHeight As Double = Me.ClientSize.Height
        Dim CurrWinWidth As Double = Me.ClientSize.Width
        ' Going from a height of 400 to 600 gives 1.5; a plain move leaves both ratios at 1.0 and
        ' skips the rescaling.
        Dim VratioWin As Double = CurrWinHeight / WinHeight
        Dim HratioWin As Double = CurrWinWidth / WinWidth
        Dim ctrl As Control
        Dim bigpic As Bitmap
        If VratioWin <> 1.0 Or HratioWin <> 1.0 Then

            ' Rescaling starts from the currently displayed bitmap, not from SavedBitmap.
            bigpic = picImage.Image

            'the following resizes all the items on the form!
            For Each ctrl In Me.Controls
                ' Values are converted to whole pixels, so with a ratio of 1.5, X=101 becomes 152.
                ctrl.Location = New Point(ctrl.Location.X * HratioWin, ctrl.Location.Y * VratioWin)
                ctrl.Size = New Size(ctrl.Size.Width * HratioWin, ctrl.Size.Height * VratioWin)
                If ctrl.Name <> "WebImCaption" Then
                    ' Fonts follow the vertical ratio only; the caption box keeps its font size.
                    ctrl.Font = New Font(ctrl.Font.OriginalFontName, CSng(VratioWin * ctrl.Font.SizeInPoints), ctrl.Font.Style)
                End If


                If ctrl.Name = "picImage" Then

                    ' picImage was already resized earlier in this iteration, so the new bitmap
                    ' matches its new size.
                    Dim bmOut As Bitmap = New Bitmap(picImage.Width, picImage.Height)
                    bmOut.SetResolution(bigpic.HorizontalResolution, bigpic.VerticalResolution)
                    Dim g As Graphics = Graphics.FromImage(bmOut)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(bigpic, New Rectangle(0, 0, picImage.Width, picImage.Height), 0, 0, bigpic.Width, bigpic.Height, GraphicsUnit.Pixel)
                    g.Dispose()

                    picImage.Image = bmOut

                End If
            Next

        End If

        ' The new size becomes the base for the next resize.
        WinHeight = CurrWinHeight
        WinWidth = CurrWinWidth

    End Sub

    Public Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim SaveName, linkname, Tl As String
        Dim result As DialogResult
        Dim K, linkID As Short
        Dim tempName As String = UserPath + "\temp.jpg"
        If Not Me.AutoName.Checked Then
            SaveFile.Title = "Save The Image in a File"
            SaveFile.Filter = "JPEG files (.jpg)|*.jpg | All Files (*.*)|*.*"
            result = SaveFile.ShowDialog
            SaveName = SaveFile.FileName
            ' FileName is read before the cancel check, but nothing is saved on cancel.
            If result = System.Windows.Forms.DialogResult.Cancel Then
                MsgBox("Canceled By User")
                Exit Sub
            End If

        Else
            Tl = Microsoft.VisualBasic.Timer
            K = InStr(NoteBook_FileName, ".txt")
            ' For example, notebook "day1.txt" with Timer 3600.5 gives "day1_CamImage_3600.5.jpg";
            ' this expects the name to contain ".txt".
            SaveName = Strings.Left(NoteBook_FileName, K - 1) + "_CamImage_" + Tl + ".jpg"

        End If

        ' Saved to a temporary file first so ExifWorks can open it and add the description tag.
        SavedBitmap.Save(tempName, System.Drawing.Imaging.ImageFormat.Jpeg)

        Dim cbmp As New ExifWorks(tempName)
        cbmp.Description = Me.WebImCaption.Text
        cbmp.SaveAs(SaveName, System.Drawing.Imaging.ImageFormat.Jpeg) 'includes all exif tags and comment
        cbmp.Dispose()

        System.IO.File.Delete(tempName)

        If Me.LinkIt.Checked Then
            ' NLINKS is the link count, so the new link goes at index count+1 and the arrays are
            ' used from index 1.
            linkID = SessionRecords(CurrRecordDisplayed).NLINKS
            SessionRecords(CurrRecordDisplayed).NLINKS = linkID + 1
            SessionRecords(CurrRecordDisplayed).Links(linkID + 1) = SaveName
            SessionRecords(CurrRecordDisplayed).LinksCaptions(linkID + 1) = WebImCaption.Text
            RecordingSession.NbLinksLbl.Text = linkID + 1

            linkname = vbCrLf + "WebCam Link- " + TimeNow + " -> " + RtfText(WebImCaption.Text)
            ' Trims the last three RTF characters and closes the document again with "\par}",
            ' putting the link line at the end of the note.
            RecordingSession.SessionNote.Rtf = RecordingSession.SessionNote.Rtf.Substring(0, RecordingSession.SessionNote.Rtf.Length - 3) + linkname + "\par}"
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
            AnyLBChanges = True

        End If
        ' Hidden rather than closed, so the form instance stays alive.
        Me.Hide()


    End Sub


End Class
