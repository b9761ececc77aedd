' Exports the notebook's pages as RTF or as plain text, and handles leaving the current notebook
' or opening another one. Generate_RTF builds the whole document as one string, while
' Generate_RTFPage writes one page straight to a stream, encoded by IB. Both pass each page's
' stored RTF through UpdateColTable and then UpdateFntTable. Those two functions merge the page's
' tables into the shared coltabl and fnttabl fields and renumber its codes to match, so the
' header's tables are complete only after every page has been merged. InsertStringInFile inserts
' text into an existing file by shifting its later bytes. Generate_TXT borrows SessionNote to turn
' each page's RTF into plain text and then restores it.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.IO
Imports System.IO.MemoryStream
Imports System.IO.Compression
Imports System.Text.Encoding
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Strips the page's own font table and renumbers its \fN codes against the shared fnttabl,
    ''' appending entries not yet there. Entries are compared as whole text, including their \fN
    ''' prefix, so "\f1\fswiss Calibri" matches only an identical stored entry.
    ''' </summary>
    Private Function UpdateFntTable(ByVal s As String) As String

        Dim posTable As Integer
        Dim posClose As Integer
        Dim iTable As Integer
        Dim f As Integer
        Dim fnt As String
        Dim NewS As String

        Dim s2() As String

        posTable = s.IndexOf("\fonttbl")
        If posTable = -1 Then
            ReDim s2(0) ' no fonts of the page's own to add
            s2(0) = ""
            iTable = 0
        Else
            ' The first "}}" after the tag is taken as the end of the last entry plus the table's
            ' closing brace.
            posClose = s.IndexOf("}}", posTable)
            fnt = s.Substring(posTable + 9, posClose - (posTable + 9))
            ReDim s2(1)
            s2(0) = ""
            iTable = 0
            Dim p2 As Integer
            ' Parsing starts 9 characters in: the 8 of "\fonttbl" plus one more, normally the "{"
            ' that opens the first entry.
            Dim c As Integer = posTable + 9
            p2 = s.IndexOf(";}", c)
            ' Each pass takes the text up to the next ";}" as one entry, then skips 3 characters:
            ' the ";}" and the next entry's "{". Entries fill s2 from index 0, replacing the empty
            ' seed, so the page's font 0 lands in s2(0).
            Do While c < posClose
                p2 = s.IndexOf(";}", c)
                fnt = s.Substring(c, p2 - c)
                iTable += 1
                ReDim Preserve s2(iTable - 1)
                s2(iTable - 1) = fnt
                c = p2 + 3
            Loop
        End If

        ' Removes from "\fonttbl" through the first brace of "}}", leaving the table's outer
        ' braces behind as an empty group.
        If posTable <> -1 Then s = s.Remove(posTable, posClose - posTable + 1)

        ' Starting at 1 leaves page entry 0 unmapped, so \f0 keeps pointing at shared font 0,
        ' which Generate_RTF seeds. When no table was found, s2 has a single element and this loop
        ' is skipped.
        For f = 1 To s2.Length - 1
            For j As Integer = 0 To fnttabl.Length - 1
                If s2(f) = fnttabl(j) Then
                    ' Chr(1) marks a code as already renumbered, so a later pass can't match it
                    ' again. For example, \f1 mapped to 3 becomes "\f<1>3", which the pass for \f3
                    ' leaves alone. The markers are stripped at the end.
                    s = s.Replace("\f" & f, "\f" & Chr(1) & j)
                    GoTo JumpAhead
                End If
            Next
            ' Grows the shared table by one, so the new font's index is Length - 1.
            ReDim Preserve fnttabl(fnttabl.Length)
            fnttabl(fnttabl.Length - 1) = s2(f)
            s = s.Replace("\f" & f, "\f" & Chr(1) & fnttabl.Length - 1)

JumpAhead:
        Next

        NewS = s.Replace(Chr(1), "")

        Return NewS
    End Function

 
    ''' <summary>
    ''' Strips the page's own colour table, adds colours not yet in coltabl, and renumbers the
    ''' page's \cfN, \highlightN and \cbN codes to match the shared table.
    ''' </summary>
    Private Function UpdateColTable(ByVal s As String) As String

        Dim posColTable As Integer
        Dim posClose As Integer
        Dim ColTable As String
        Dim NewS As String

        posColTable = s.IndexOf("\colortbl")
        If posColTable = -1 Then
            Return s
        End If

        ' The table ends at the first "}" after the tag. Only the text between is removed, so the
        ' braces stay as an empty group.
        posClose = s.IndexOf("}", posColTable)
        ColTable = s.Substring(posColTable, posClose - posColTable)
        s = s.Remove(posColTable, posClose - posColTable)
        ' Splitting "\colortbl;\red255\green0\blue0;" gives "\colortbl", the entry, and "" after
        ' the final ";". That is why the loop runs from 1 to Length - 2, over the entries only.
        Dim colors() As String = ColTable.Split(";"c)
        Dim c As Integer                            ' \colortbl consists of all the color that are used in the document.
        Dim i As Integer
        For c = 1 To colors.Length - 2              ' Localise the started \cf# and replace by \cf01. change the colortable in function of the \cf#s
            For i = 0 To coltabl.Length - 1
                ' Shared indexes are i + 1 because Generate_RTF writes "{\colortbl ;" with an
                ' empty entry 0, so coltabl(0) is RTF colour 1. For example, a red that is new
                ' while coltabl holds only black is appended at slot 1, and the page's \cf1
                ' becomes \cf2.
                If colors(c) = coltabl(i) Then
                    s = s.Replace("\cf" & c, "\cf" & Chr(1) & i + 1).Replace("\highlight" & c, "\highlight" & Chr(1) & i + 1).Replace("\cb" & c, "\cb" & Chr(1) & i + 1)
                    GoTo NextColor
                End If
            Next
            ReDim Preserve coltabl(coltabl.Length)
            coltabl(coltabl.Length - 1) = colors(c)
            s = s.Replace("\cf" & c, "\cf" & Chr(1) & coltabl.Length).Replace("\highlight" & c, "\highlight" & Chr(1) & coltabl.Length).Replace("\cb" & c, "\cb" & Chr(1) & coltabl.Length)
NextColor:
        Next
        NewS = s.Replace(Chr(1), "")
        Return NewS

    End Function

    ' ------------ Notes ------------------------------------------------------------------

    Private Function Generate_RTF() As String

        ' Page bodies are built first because merging them grows fnttabl and coltabl. Only after
        ' that is the header with both tables assembled and put in front.
        Dim RTFsbFooter As String
        Dim RTFsb As String
        Dim s As String
        Dim NbChars As Integer

        Dim RTBIN As New RichTextBox
        Dim RTB As New RichTextBox

        Dim s1 As String
        Dim s2 As String
        Dim filepath As String
        Dim FileName As String
        Dim PPos As Integer
        Dim NbTotalLKS As Integer


        ' Only slot 0 of each shared table is set here, as the shared font 0 and colour 1. Both
        ' arrays must already have at least one element.
        coltabl(0) = "\red0\green0\blue0"
        fnttabl(0) = "\f0\fnil\fcharset0 Arial"

        s2 = ""

        ' first create the RTF string of the notes

        If DataMngmnt.NBRecords > 0 Then

            ' prepare the progress bar

            NbTotalLKS = 0
            For i As Integer = 1 To DataMngmnt.NBRecords
                NbTotalLKS += DataMngmnt.SessionRecords(i).NLINKS
            Next

            ' Progress advances once per page plus once per page with links. For 3 pages where one
            ' page has 2 links, Maximum is 6 and there are 4 increments.
            ProgressBar.Maximum = NbTotalLKS + 1 + DataMngmnt.NBRecords
            ProgressBar.Minimum = 1
            ProgressBar.Value = 1

            For j As Integer = 1 To DataMngmnt.NBRecords

                ' fisrt write the Page title and the creation date

                s1 = "{ \qc\f0 " & RtfText(DataMngmnt.SessionRecords(j).Title) & " :  " & DataMngmnt.SessionRecords(j).CreatedDate
                s2 = s2 & s1 & " \par \par } " & Environment.NewLine

                s1 = DataMngmnt.SessionRecords(j).Notes
                ' Inserting \f0 after \viewkind4 starts each page's text in shared font 0 before
                ' the page's own codes apply.
                s1 = s1.Replace("\viewkind4\", "\viewkind4\f0\")

                ' Colours are merged before fonts. Each call changes the shared tables, so every
                ' page must pass through here before the header is built.
                s = UpdateColTable(s1)
                s = UpdateFntTable(s)
                s2 = s2 & s & Environment.NewLine

                ProgressBar.Increment(1)

                If DataMngmnt.SessionRecords(j).NLINKS > 0 Then
                    ProgressBar.Increment(1)
                    s1 = "\par\par\f0\fs24 Link Section: \par\f0\fs20"
                    s2 = s2 & s1 & Environment.NewLine

                    For iLks = 1 To DataMngmnt.SessionRecords(j).NLINKS
                        filepath = DataMngmnt.GetFileLocation(DataMngmnt.SessionRecords(j).Links(iLks), False)
                        ' The separator is found on a copy with "/" turned into "\", so both kinds
                        ' count. Only the file name after it goes into the HYPERLINK field, with
                        ' any backslashes turned into "/".
                        PPos = filepath.Replace("/", "\").LastIndexOf("\") ' "/" is the separator of a path chosen in a dialog under Mono
                        FileName = filepath.Substring(PPos + 1)
                        s1 = ">> {\field{\*\fldinst{HYPERLINK " + Chr(34) + Replace(FileName, "\", "/") & Chr(34) + "}}{\fldrslt{\ul " & RtfText(DataMngmnt.SessionRecords(j).LinksCaptions(iLks)) & "}}} \par"
                        s2 = s2 & s1 & Environment.NewLine
                    Next

                    s2 += Environment.NewLine
                End If

                s2 += "{\par\f0\fs24 \page\par\r\n}"
            Next

            ' The closing "}" ends the "{\rtf1" group opened by the header.
            s2 += " \ul\fs32 Additional Notes:\par\par\ul0\fs24-}"
        Else
            s2 = "}" ' closes the "{\rtf1" group of the header
        End If        'Notes not Empty'
        ' This opens the document with margins, a footer carrying the page number and a header
        ' showing the notebook path.
        RTFsbFooter = "{\rtf1 \margl1440\margr720\margt864\margb864 \pgnstarts1 {\footer\pard\qr\plain\f0\fs20 {\noproof\i p.}\chpgn\par}"

        RTFsbFooter = RTFsbFooter & "{\header\pard\ql\plain\f0\fs18 " & Replace(DataMngmnt.NoteBook_FileName, "\", "/") & "}"
        RTFsbFooter = RTFsbFooter & Environment.NewLine

        s1 = "{\fonttbl "
        For j As Integer = 0 To fnttabl.Length - 1
            NbChars = fnttabl(j).Length
            ' Substring(3) drops the stored \fN prefix, and the entry is renumbered by its
            ' position, so "\f0\fnil\fcharset0 Arial" becomes "{\f0\fnil\fcharset0 Arial;}".
            s1 = s1 & "{" & "\f" & j & fnttabl(j).Substring(3, NbChars - 3) & ";}"
        Next

        RTFsbFooter = RTFsbFooter & s1 & "}" & Environment.NewLine

        s1 = "{\colortbl ;"
        For j As Integer = 0 To coltabl.Length - 1
            s1 = s1 & coltabl(j) & ";"
        Next

        RTFsbFooter = RTFsbFooter & s1 & "}"

        ProgressBar.Visible = False
        RTFsb = RTFsbFooter & s2

        Return RTFsb

    End Function

    ''' <summary>
    ''' Writes one page to fs in the same order as a page in Generate_RTF and can also embed linked
    ''' images. No font or colour table is written here; the shared tables keep growing with each
    ''' page.
    ''' </summary>
    Private Function Generate_RTFPage(ByVal i As Short, ByVal fs As IO.FileStream) As String

        Dim s As String

        Dim RTBIN As New RichTextBox
        Dim RTB As New RichTextBox

        Dim s1 As String
        Dim s2 As String
        Dim filepath As String
        Dim FileName As String
        Dim PPos As Integer
        Dim LKimage As Integer

        s2 = ""

        ' first create the RTF string of the notes

        ' first write the Page title and the creation date

        s1 = "{ \qc\f0 " & RtfText(DataMngmnt.SessionRecords(i).Title) & " :  " & DataMngmnt.SessionRecords(i).CreatedDate
        s = s1 & " \par \par } " & Environment.NewLine

        fs.Write(IB(s), 0, IB(s).Length)

        s1 = DataMngmnt.SessionRecords(i).Notes
        s1 = s1.Replace("\viewkind4\", "\viewkind4\f0\")

        s = UpdateColTable(s1)
        s = UpdateFntTable(s)
        s = s & Environment.NewLine

        fs.Write(IB(s), 0, IB(s).Length)

        ProgressBar.Increment(1)

        If DataMngmnt.SessionRecords(i).NLINKS > 0 Then
            s1 = "\par\par\f0\fs24 Link Section: \par\f0\fs20"
            fs.Write(IB(s1 & Environment.NewLine), 0, IB(s1 & Environment.NewLine).Length)

            For iLks = 1 To DataMngmnt.SessionRecords(i).NLINKS
                ' Progress advances once per link here, rather than once per link section as in
                ' Generate_RTF.
                ProgressBar.Increment(1)
                filepath = DataMngmnt.GetFileLocation(DataMngmnt.SessionRecords(i).Links(iLks), False)
                PPos = filepath.Replace("/", "\").LastIndexOf("\") ' "/" is the separator of a path chosen in a dialog under Mono
                FileName = filepath.Substring(PPos + 1)
                s1 = ">> {\field{\*\fldinst{HYPERLINK " + Chr(34) + Replace(FileName, "\", "/") & Chr(34) + "}}{\fldrslt{\ul " & RtfText(DataMngmnt.SessionRecords(i).LinksCaptions(iLks)) & "}}} \par"
                fs.Write(IB(s1 & Environment.NewLine), 0, IB(s1 & Environment.NewLine).Length)

                ' InStr returns 0 when the text is absent, so the sum is positive if any of the
                ' four extensions appears anywhere in the lower-cased name.
                LKimage = InStr(LCase(FileName), ".jpg") + InStr(LCase(FileName), ".bmp") + InStr(LCase(FileName), ".gif") + InStr(LCase(FileName), ".emf")
                ' In RTF, the hyperlinks to the images are also included if their format is .bmp, .jpg, .gif or .emf in the \pict section of the rtf file.

                If LKimage > 0 And DataMngmnt.IncludeLinkedImagesInRTF Then                 ' ------------- this is the part of the rtf file relating to the image
                    Dim myImage As System.Drawing.Image = System.Drawing.Image.FromFile(filepath)
                    ' Goal sizes are six times the pixel sizes, so a 200×100 image gets
                    ' \picw200\pich100\picwgoal1200\pichgoal600.
                    Dim ImageWidthGoal As Integer = 6 * myImage.Width
                    Dim ImageHeightGoal As Integer = 6 * myImage.Height
                    Dim ImageRTFCode As String
                    Dim ImageData As String
                    Dim msImage As New IO.MemoryStream()
                    ' Every image is re-encoded as PNG whatever its source format, so one \pngblip
                    ' form serves all four types. BitConverter gives "AB-CD-...", and removing the
                    ' dashes leaves two hex digits per byte.
                    myImage.Save(msImage, Imaging.ImageFormat.Png)
                    Dim MyImagebyteArray As Byte() = msImage.ToArray
                    ImageData = BitConverter.ToString(MyImagebyteArray, 0).Replace("-", String.Empty)

                    ImageRTFCode = "{\pict\pngblip\picw" + myImage.Width.ToString & "\pich" & myImage.Height.ToString & "\picwgoal" & ImageWidthGoal.ToString &
                            "\pichgoal" & ImageHeightGoal.ToString & " " & ImageData & "}"
                    msImage.Dispose()
                    myImage.Dispose()
                    s1 = ImageRTFCode + "\par \par" + Environment.NewLine
                    fs.Write(IB(s1), 0, IB(s1).Length)
                End If
            Next

            fs.Write(IB(Environment.NewLine), 0, IB(Environment.NewLine).Length)
        End If

        s1 = "{\par\f0\fs24 \page\par\r\n}"
        fs.Write(IB(s1), 0, IB(s1).Length)

        Return s2
    End Function

    ''' <summary>
    ''' One byte per character. A character past one byte is written as the RTF escape \uN?, e.g.
    ''' "\u937?" for an omega.
    ''' </summary>
    Function IB(ByVal s As String) As Byte()
        Dim sb As String = String.Concat(s.Select(Function(ch) If(AscW(ch) > 255, "\u" & (AscW(ch) - If(AscW(ch) > 32767, 65536, 0)) & "?", CStr(ch))))
        Dim B() As Byte = sb.Select(Function(ch) CByte(AscW(ch))).ToArray
        Return B
    End Function

    ''' <summary>
    ''' Inserts text in place by shifting the later bytes along in chunks the size of the encoded
    ''' text. For example, inserting "AB" at 0 into "xyz": pass 1 reads "xy" and writes "AB"; pass 2
    ''' reads "z" and writes "xy" at 2; the final write adds "z", giving "ABxyz".
    ''' </summary>
    Public Sub InsertStringInFile(ByVal fileName As String, ByVal insertString As String, ByVal insertPosition As Integer)
        Dim l1 As Integer
        Dim insertLength As Integer
        Dim bytes1() As Byte
        Dim bytes2() As Byte


        Using fs = New FileStream(fileName, FileMode.Open)
            bytes1 = IB(insertString)
            ' bytes2 is a buffer of the same length that holds the chunk being displaced.
            bytes2 = bytes1.Select(Function(ch) CByte(0)).ToArray

            insertLength = bytes1.Length

            ' the old content of the file after the insert position is read into a buffer.

            Do While insertPosition < fs.Length
                fs.Position = insertPosition
                l1 = fs.Read(bytes2, 0, insertLength)
                fs.Position = insertPosition
                fs.Write(bytes1, 0, insertLength)
                ' The chunk just read becomes the bytes to write on the next pass.
                Array.Copy(bytes2, bytes1, insertLength)
                insertPosition = insertPosition + insertLength
                ' Next iteration of read and write
            Loop
            ' The position is now just past the last write, and l1 is the size of the last read,
            ' so only the real tail is appended. If insertPosition starts at or past the end, the
            ' loop never runs, l1 stays 0 and nothing is written.
            fs.Write(bytes2, 0, l1)
            fs.Close()
        End Using
    End Sub

    ' ------------ Notes ------------------------------------------------------------------

    Private Function Generate_TXT() As String
        ' ----------------------------------- Generate text of notebook notes for printing as TXT ----------------------------
        Dim Note As String
        Dim backups As String
        Dim s3 As String
        Dim i As Integer
        Dim RealTitle As String

        ' Save the current note into a string

        backups = SessionNote.Rtf
        Note = ""

        ' Each page's RTF is loaded into SessionNote only to read back its plain Text, and the
        ' editor's saved content is put back afterwards. Each load can raise TextChanged, which
        ' marks the displayed page as edited while a notebook file is open.
        If (DataMngmnt.NBRecords > 0) Then

            ' create a string with the whole content of the Notebook.

            For i = 1 To DataMngmnt.NBRecords
                ' Each page starts with a line such as "---------- P.2 ----- Title: ... -----
                ' Created on: ...".
                s3 = Environment.NewLine + "---------- P." & i & " ----- Title: " & DataMngmnt.SessionRecords(i).Title &
                         " ----- Created on: " & DataMngmnt.SessionRecords(i).CreatedDate
                Note = Note & s3 & Environment.NewLine
                s3 = DataMngmnt.SessionRecords(i).Notes
                SessionNote.Rtf = s3
                s3 = SessionNote.Text
                Note = Note & s3 & Environment.NewLine

                If (DataMngmnt.SessionRecords(i).NLINKS > 0) Then
                    Note = Note & Environment.NewLine & ">>>>><<<<< Link Section:" & Environment.NewLine
                    For j = 1 To DataMngmnt.SessionRecords(i).NLINKS
                        RealTitle = DataMngmnt.SessionRecords(i).Links(j)

                        ' Links are listed as stored, not resolved through GetFileLocation, with
                        ' backslashes shown as "/".
                        s3 = DataMngmnt.SessionRecords(i).LinksCaptions(j) & " --->: " & Replace(RealTitle, "\", "/")
                        Note = Note & s3 & Environment.NewLine
                        ProgressBar.Increment(1)
                    Next
                End If
            Next
        End If

        SessionNote.Rtf = backups
        Return Note

    End Function

    Private Sub SessionNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SessionNote.TextChanged
        ' Any text change flags the displayed page as edited, but only while a notebook file name
        ' is set.
        If DataMngmnt.NoteBook_FileName <> "" Then DataMngmnt.PageEdited(DataMngmnt.CurrRecordDisplayed) = True
    End Sub

    ''' <summary>
    ''' With no notebook open, this returns True without asking. Otherwise the note is committed and
    ''' autosaved before the question, so that save happens even on No. On Yes, a backup is made and
    ''' the notebook's .Lock file, if present, is deleted.
    ''' </summary>
    Public Function ConfirmLeaveCurrentLabBook() As Boolean

        Dim confirm As DialogResult = DialogResult.Yes

        If DataMngmnt.NoteBook_FileName <> "" Then
            CommitNote()
            AutoSave_NoteBook()
            confirm = MessageBox.Show("Do you want to leave the current LabBook file to open a new one?", "Are you sure?", MessageBoxButtons.YesNo)
        End If

        If confirm = DialogResult.Yes Then
            If DataMngmnt.NoteBook_FileName <> "" Then
                SaveBackup()
                ' control whether the current labbook file exists. If yes, then the associated lock file is deleted
                If DataMngmnt.fso.FileExists(DataMngmnt.NoteBook_FileName & ".Lock") Then
                    My.Computer.FileSystem.DeleteFile(DataMngmnt.NoteBook_FileName & ".Lock")
                End If
            End If
            Return True
        Else
            Return False
        End If

    End Function

    Public Sub Open_Notebook()
        OpenFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        OpenFileDialog.FileName = ""
        OpenFileDialog.Title = " Choose the LabBook file to open"
        Dim Resp As System.Windows.Forms.DialogResult = OpenFileDialog.ShowDialog
        Dim FileToOpen = OpenFileDialog.FileName
        ' Only Cancel stops here; any other result passes the chosen name on.
        If Resp = DialogResult.Cancel Then
            Exit Sub
        End If

        Open_GivenNotebook(FileToOpen)

    End Sub

End Class
