#Region "Imports statements"
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.IO
#End Region
Friend Class PictureView
	Inherits System.Windows.Forms.Form
    Dim WinHeight, WinWidth As Double

    Private Sub PictureView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This time, taken when the form loads, is the one stamped into the session note.
        PicViewTime = RecordingSession.GetTime(False)
    End Sub

	Private Sub PicCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicCancel.Click
		Me.Hide()
		
	End Sub

    Private Sub PictureView_ResizeEnd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeEnd
        Dim SizeFact, SizeHFact As Double
        Dim WinHeightN, WinWidthN As Double
        WinHeightN = Me.ClientSize.Height
        WinWidthN = Me.ClientSize.Width
        ' The ratios compare against the size saved at ResizeBegin. For example, a width going
        ' from 698 to 1047 gives 1.5, and a control at X 424 moves to 636.
        SizeHFact = WinHeightN / WinHeight
        SizeFact = WinWidthN / WinWidth
        If SizeHFact <> 1 Or SizeFact <> 1 Then
            'rescale every control of the form by the new factors
            For Each C As Windows.Forms.Control In Me.Controls
                C.Location = New Point(C.Location.X * SizeFact, C.Location.Y * SizeHFact)
                C.Size = New Size(C.Size.Width * SizeFact, C.Size.Height * SizeHFact)
                ' Fonts follow only the height factor, so a width-only resize leaves text size
                ' unchanged.
                C.Font = New Font(C.Font.OriginalFontName, CSng(SizeHFact * C.Font.SizeInPoints), C.Font.Style)
            Next
        End If
        ' Im sits inside the Pic panel, not in Me.Controls, so the loop above misses it and it has
        ' to be scaled here.
        Im.Location = New Point(Im.Location.X * SizeFact, Im.Location.Y * SizeHFact)
        Im.Size = New Size(Im.Size.Width * SizeFact, Im.Size.Height * SizeHFact)
        WinHeight = WinHeightN
        WinWidth = WinWidthN
    End Sub

    Private Sub PictureView_ResizeStart(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeBegin

        WinHeight = Me.ClientSize.Height
        WinWidth = Me.ClientSize.Width

    End Sub

    Private Sub Linkit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Linkit.Click
        Dim PicPath, t1, CopyPath, CheetahDir As String 'String for saving picture name, time string in seconds
        Dim NN, slen, TxtSlash As Short
        Dim NoteP As String
        Dim Eos As String = "                                                  "

        Dim tempfile As String = Path.Combine(UserPath, "temp.jpg") 'temp file used for insertion of the EXIF Information (Image.Save takes no "\" mapping)
        t1 = CStr(VB.DateAndTime.Timer)
        If InStr(NoteBook_FileName, ".txt") > 0 Then
            'first clean records name for single quote characters
            Eos = PicCaption.Text.Replace("""", "'")
            PicCaption.Text = Eos
            TxtSlash = InStr(NoteBook_FileName, ".txt")
            Select Case PicFormats.SelectedIndex
                Case 0
                    'The user has choosen the jpeg format
                    PicPath = VB.Left(NoteBook_FileName, TxtSlash - 1) & "_ClipImage_" & t1 & ".jpg"
                    ' The JPEG is written to a temp file first so ExifWorks can load it and save a
                    ' copy carrying the caption.
                    Im.Image.Save(tempfile, System.Drawing.Imaging.ImageFormat.Jpeg)
                    'Now try to insert the EXIF info into the copy of the jpg file
                    Using exif As New ExifWorks(tempfile)
                        exif.Description = PicCaption.Text
                        exif.SaveAs(PicPath, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End Using
                    System.IO.File.Delete(tempfile)
                Case 1
                    'Gif format
                    PicPath = VB.Left(NoteBook_FileName, TxtSlash - 1) & "_ClipImage_" & t1 & ".gif"
                    Im.Image.Save(PicPath, System.Drawing.Imaging.ImageFormat.Gif)
                    'it's not possible to save caption info into gif format BUT keep the info into the notebook caption???
                Case 2
                    'Bmp format
                    PicPath = VB.Left(NoteBook_FileName, TxtSlash - 1) & "_ClipImage_" & t1 & ".bmp"
                    Im.Image.Save(PicPath, System.Drawing.Imaging.ImageFormat.Bmp)
                    'it's not possible to save caption info into bmp format BUT keep the info into the notebook caption???
                Case 3
                    'Emf format
                    PicPath = VB.Left(NoteBook_FileName, TxtSlash - 1) & "_ClipImage_" & t1 & ".emf"
                    Im.Image.Save(PicPath, System.Drawing.Imaging.ImageFormat.Emf)
                    'it's not possible to save caption info into emf format BUT keep the info into the notebook caption???
                Case Else
                    'Should never be executed because default format is jpeg
                    'The user has choosen the jpeg format
                    PicPath = VB.Left(NoteBook_FileName, TxtSlash - 1) & "_ClipImage_" & t1 & ".jpg"
                    Im.Image.Save(tempfile, System.Drawing.Imaging.ImageFormat.Jpeg)
                    'Now try to insert the EXIF info into the copy of the jpg file
                    Using exif As New ExifWorks(tempfile)
                        exif.Description = PicCaption.Text
                        exif.SaveAs(PicPath, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End Using
                    System.IO.File.Delete(tempfile)
            End Select

            'Save picture in current directory if cheeta is running and CopyLinkImageFile is true
            If CopyLinkImageFile And CheetahOn Then
                'First get current working directory of cheetah that is always ...data\date_time\
                ConnectToCheetah.mNetComClient.SendCommand("-GetDataDirectory", Eos)
                ' The reply comes back in Eos, and its first two characters are skipped. A reply
                ' shorter than two characters throws here.
                CheetahDir = Eos.Substring(2)
                slen = InStrRev(PicPath, "\")
                ' Right keeps the file name with its leading backslash. For "C:\n\a.jpg", slen is
                ' 5, so the result is "\a.jpg", which is appended to the unquoted data folder.
                CopyPath = (CheetahDir.Replace("""", String.Empty)) & VB.Right(PicPath, Len(PicPath) - slen + 1)
                ' No overwrite argument is given, so this throws if the file already exists.
                File.Copy(PicPath, CopyPath) 'Copy the figure in Cheetah's ...data\date_time\ subdirectory
            End If

            'Update Session Record with link pic information
            NN = SessionRecords(CurrRecordDisplayed).NLINKS
            SessionRecords(CurrRecordDisplayed).NLINKS = NN + 1
            ' Links and LinksCaptions are filled from index 1 and must already hold room for NN +
            ' 1 entries.
            SessionRecords(CurrRecordDisplayed).Links(NN + 1) = PicPath
            SessionRecords(CurrRecordDisplayed).LinksCaptions(NN + 1) = PicCaption.Text
            RecordingSession.NbLinksLbl.Text = NN + 1
            NoteP = vbCrLf & "Clipboard Link- " & PicViewTime & " -> " & RtfText(PicCaption.Text)
            ' The last three characters of the RTF are cut off so the note lands inside the
            ' document. The appended \par} closes the group again.
            RecordingSession.SessionNote.Rtf = RecordingSession.SessionNote.Rtf.Substring(0, RecordingSession.SessionNote.Rtf.Length - 3) & NoteP & "\par}"
            'Go to end of notebook (to the end of the text, and scroll)
            RecordingSession.SessionNote.SelectionStart = RecordingSession.SessionNote.Text.Length
            RecordingSession.SessionNote.ScrollToCaret()
            AnyLBChanges = True
            Me.Close()
        Else
            MsgBox("You have to first open or create a NoteBook (.txt)")
        End If
    End Sub

End Class
