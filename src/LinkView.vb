Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Friend Class LinkView
    Inherits System.Windows.Forms.Form
    Dim WinHeight As Double
    Dim WinWidth As Double
    ''' <summary>
    ''' Stream of the image file being read by DisplayLink; it is a field so that the error handler
    ''' at L0 can close it after a failure part way through loading.
    ''' </summary>
    Dim fs As FileStream

    Private Sub LinkView_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        CurLinkNb.Text = CStr(SessionRecords(CurrRecordDisplayed).NLINKS)
        LinkNB.Text = CurLinkNb.Text
        DisplayLink(LinkNB.Text)
    End Sub

    ''' <summary>
    ''' Scales every control's position, size and font by the change in client size since
    ''' ResizeBegin. The locals hold the new size, while Me.WinHeight and Me.WinWidth still hold the
    ''' size from the start of the drag. For example, growing the height from 400 to 600 gives
    ''' HRatio 1.5, so a 10 pt font becomes 15 pt.
    ''' </summary>
    Private Sub LinkView_ResizeEnd(eventSender As Object, eventArgs As EventArgs) Handles MyBase.ResizeEnd
        'Adjust text font size to window        
        Dim WRatio As Double
        Dim HRatio As Double
        Dim WinHeight, WinWidth As Double
        WinHeight = Me.ClientSize.Height
        WinWidth = Me.ClientSize.Width
        HRatio = WinHeight / Me.WinHeight
        WRatio = WinWidth / Me.WinWidth
        If HRatio <> 1 Or WRatio <> 1 Then
            'Main Window Form
            For Each C As Control In Me.Controls
                C.Location = New System.Drawing.Point(C.Location.X * WRatio, C.Location.Y * HRatio)
                C.Size = New System.Drawing.Size(C.Size.Width * WRatio, C.Size.Height * HRatio)
                C.Font = New System.Drawing.Font(C.Font.OriginalFontName, CSng(HRatio * C.Font.SizeInPoints), C.Font.Style)
            Next C
        End If
        LinkIm.Location = New System.Drawing.Point(LinkIm.Location.X * WRatio, LinkIm.Location.Y * HRatio)
        LinkIm.Size = New System.Drawing.Size(LinkIm.Size.Width * WRatio, LinkIm.Size.Height * HRatio)

        ' The new size is stored so that the next ratio is measured from it.
        Me.WinHeight = WinHeight
        Me.WinWidth = WinWidth
    End Sub

    Private Sub LinkView_ResizeStart(eventSender As Object, eventArgs As EventArgs) Handles Me.ResizeBegin
        WinHeight = Me.ClientSize.Height
        WinWidth = Me.ClientSize.Width
    End Sub

    ''' <summary>
    ''' Saves the edited caption for the current link. For a JPEG it also writes the caption into
    ''' the file's EXIF description, and may copy the updated file into the data directory. LinkNB
    ''' at 0 means there is no link, so the display is cleared instead.
    ''' </summary>
    Private Sub LinkUpdate_Click(eventSender As Object, eventArgs As EventArgs) Handles LinkUpdate.Click
        Dim fichier As String
        Dim LinkFile As String
        Dim NB As Short
        Dim DestDir As String
        Dim strstopdir As String = "     "
        Dim tempfile As String = UserPath & "\temp.jpg"
        If NBRecords > 0 Then
            If CDbl(LinkNB.Text) > 0 Then
                SessionRecords(CurrRecordDisplayed).LinksCaptions(CInt(LinkNB.Text)) = LinkCaption.Text
                fichier = GetFileLocation(SessionRecords(CurrRecordDisplayed).Links(CInt(LinkNB.Text)), False)
                If InStr(LCase(fichier), ".jpg") Then
                    ' The shown image is released before the file is replaced. DisplayLink reloads
                    ' it at the end. There is none when the last display failed.
                    If Not IsNothing(LinkIm.Image) Then LinkIm.Image.Dispose()
                    ' The description is written to a temporary file and then replaces the
                    ' original, because the source file stays open while ExifWorks reads it.
                    Dim myphoto As New ExifWorks(fichier)
                    myphoto.Description = LinkCaption.Text
                    myphoto.SaveAs(tempfile, ImageFormat.Jpeg)
                    myphoto.Dispose()
                    File.Delete(fichier)
                    File.Copy(tempfile, fichier)
                    File.Delete(tempfile)
                    If CopyLinkImageFile And CheetahOn Then
                        ConnectToCheetah.mNetComClient.SendCommand("-GetDataDirectory", strstopdir)
                        ' The first two characters of the text left in strstopdir are dropped, and
                        ' its quotes are removed on the next lines, to give the destination
                        ' folder.
                        DestDir = strstopdir.Substring(2)
                        NB = InStrRev(Replace(fichier, "/", "\"), "\") ' "/" is the separator of a path chosen in a dialog under Mono
                        ' NB is the position of the last separator, so the right part keeps it.
                        ' For example, "C:\a\b.jpg" has length 10 and NB is 5, so the 6 characters
                        ' "\b.jpg" are added to DestDir.
                        LinkFile = DestDir.Replace("""", String.Empty) & Strings.Right(fichier, Len(fichier) - NB + 1)
                        File.Delete(LinkFile)
                        File.Copy(fichier, LinkFile)
                    End If
                End If
                DisplayLink(LinkNB.Text)
            Else
                LinkIm.Image = Nothing
                LinkName.Text = ""
                LinkNB.Text = "0"
            End If
        End If
    End Sub

    Private Sub PrevLink_Click(eventSender As Object, eventArgs As EventArgs) Handles PrevLink.Click
        ' Links are numbered from 1, so the previous button stops at the first link.
        If CDbl(LinkNB.Text) > 1 Then
            LinkNB.Text = CStr(CDbl(LinkNB.Text) - 1)
            DisplayLink(CShort(LinkNB.Text))
        End If
    End Sub

    Private Sub NextLink_Click(eventSender As Object, eventArgs As EventArgs) Handles NextLink.Click
        If CDbl(LinkNB.Text) < SessionRecords(CurrRecordDisplayed).NLINKS Then
            LinkNB.Text = CStr(CDbl(LinkNB.Text) + 1)
            DisplayLink(CShort(LinkNB.Text))
        End If
    End Sub

    ''' <summary>
    ''' Removes the current link by shifting each later link and caption down one slot. For example,
    ''' with 3 links, deleting link 2 copies 3 into 2. Deleting link 3 needs no shift and moves
    ''' LinkNB back to 2. Deleting the only link sets LinkNB to 0, which clears the image.
    ''' </summary>
    Private Sub DeleteLink_Click(eventSender As Object, eventArgs As EventArgs) Handles DeleteLink.Click
        Dim m As Object
        Dim NLINKS As Object = SessionRecords(CurrRecordDisplayed).NLINKS
        Dim s As Short
        If NLINKS > 0 Then s = MsgBox("Are you sure you want to delete this link?", MsgBoxStyle.YesNo, "Confirm")
        If NLINKS > 0 And s = vbYes Then
            If NLINKS > 1 And LinkNB.Text < NLINKS Then
                For m = CInt(LinkNB.Text) To NLINKS - 1
                    SessionRecords(CurrRecordDisplayed).Links(m) = SessionRecords(CurrRecordDisplayed).Links(m + 1)
                    SessionRecords(CurrRecordDisplayed).LinksCaptions(m) = SessionRecords(CurrRecordDisplayed).LinksCaptions(m + 1)
                Next m
            End If
            If LinkNB.Text = NLINKS Then LinkNB.Text = CStr(CDbl(LinkNB.Text) - 1)
            ' Runs before NLINKS is decremented. The shifted entries are already in place, so this
            ' shows the link that now holds the current number.
            DisplayLink(CShort(LinkNB.Text))
            SessionRecords(CurrRecordDisplayed).NLINKS -= 1
            CurLinkNb.Text = CStr(SessionRecords(CurrRecordDisplayed).NLINKS)
            RecordingSession.NbLinksLbl.Text = CStr(SessionRecords(CurrRecordDisplayed).NLINKS)
        End If
    End Sub

    ''' <summary>
    ''' Shows link L: it sets its name, number and caption, then loads the file as an image. L is 0
    ''' when there are no links.
    ''' </summary>
    Private Sub DisplayLink(ByRef L As Short)
        Dim fichier As String
        Dim ImageExtPos As Short
        If L = 0 Then
            LinkIm.Image = Nothing
            Exit Sub
        End If
        On Error GoTo L0
        LinkName.Text = SessionRecords(CurrRecordDisplayed).Links(L)
        LinkNB.Text = CStr(L)
        LinkCaption.Text = SessionRecords(CurrRecordDisplayed).LinksCaptions(L)
        ' Adds the positions of each extension. The sum is nonzero if any of them appears anywhere
        ' in the lowercased name.
        ImageExtPos = InStr(LCase(LinkName.Text), ".jpg") + InStr(LCase(LinkName.Text), ".bmp") + InStr(LCase(LinkName.Text), ".gif") + InStr(LCase(LinkName.Text), ".emf")
        fichier = GetFileLocation(LinkName.Text, False)
        If ImageExtPos > 0 And fichier <> String.Empty Then
            fs = New FileStream(fichier, FileMode.Open, FileAccess.Read)
            ' An image needs its stream while it is used, so a copy is shown and the file is
            ' released.
            Using img As Image = Image.FromStream(fs)
                LinkIm.Image = New Bitmap(img)
            End Using
            fs.Close()
        Else
            LinkIm.Image = Nothing
            MsgBox("The file format is not supported for display (allowed formats are: Jpeg, Gif or BMP)", MsgBoxStyle.OkOnly, Nothing)
        End If
        Exit Sub
' Any failure after On Error, including a file that is missing or cannot be decoded, comes here.
' The stream is closed and the image is cleared.
L0:
        If Not IsNothing(fs) Then fs.Close()
        LinkIm.Image = Nothing
        MsgBox("An error occured while displaying this link", MsgBoxStyle.OkOnly, Nothing)
    End Sub
End Class
