' Menu commands for the recording session form are handled here. They start or create an electrode
' turning session, stamp the session note with electrode depths or the turning file name, and
' route clipboard and undo commands to the note or title box. They also insert a blank page by
' shifting the SessionRecords array, load page templates, and append an RTF table to the note.
' Each configuration editor handler first stores a file name and type code in EditConfig_FileName
' and ConfigFileType, then shows the EditConfig form.
Imports MNetCom
Imports System.IO
Partial Friend Class RecordingSession
    Inherits System.Windows.Forms.Form


#Region "ConfigFiles"

    ''' <summary>
    ''' This handler and the next one both mark a turning session active and show TurnInputData.
    ''' They differ only in the NewTetTurningFile flag set beforehand.
    ''' </summary>
    Private Sub StartTurningSessionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartTurningSessionToolStripMenuItem.Click
        TetTurnSessionActive = True
        NewTetTurningFile = False
        TurnInputData.Show()
    End Sub

    Private Sub CreateNewTurningFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNewTurningFileToolStripMenuItem.Click
        TetTurnSessionActive = True
        NewTetTurningFile = True
        TurnInputData.Show()
    End Sub

    ''' <summary>
    ''' Needs a loaded turning file name, otherwise it shows a message and leaves the note
    ''' untouched. It builds one line per tetrode, from index 1 to TotTetrodes, and appends the
    ''' block to the note.
    ''' </summary>
    Public Sub IncludeElecPos_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IncludeTetPos.Click
        Dim TTString As String
        Dim tTag As Short
        Dim OutString As String = ""
        If ElecTurningFileName = "" Then
            MsgBox("No electrode turning file loaded...")
            Exit Sub
        End If
        TTString = Environment.NewLine & "Current electrode depths" & Environment.NewLine
        For tTag = 1 To TotTetrodes
            ' Each tetrode's depth and direction come from its most recent event, so arrData is
            ' read at the index that Get_LastEvent_Num returns for that tetrode.
            Dim currevent As Short = Get_LastEvent_Num(tTag)

            ' Produces, for example, a tetrode name, a tab, then "-> 250  (down)" when TotDepth is
            ' 250 and Direct is "down".
            TTString = TTString & TTNames(tTag) & vbTab & "-> " & arrData(tTag, currevent).TotDepth & "  (" & arrData(tTag, currevent).Direct & ")" & Environment.NewLine
        Next tTag

        SessionNote.AppendText(TTString)
        ' Putting the caret at the end and scrolling brings the newly appended lines into view.
        SessionNote.SelectionStart = SessionNote.Text.Length
        SessionNote.ScrollToCaret()
        ' Marks the lab book as changed, which the file-name insert below does not do.
        AnyLBChanges = True
    End Sub

    Private Sub IncludeFileNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncludeFileNameToolStripMenuItem.Click

        Dim TTString As String
        If ElecTurningFileName = "" Then
            MsgBox("No electrode turning file loaded...")
            Exit Sub
        End If
        TTString = Environment.NewLine & "Current electrode position file name" & " -> " & ElecTurningFileName

        SessionNote.AppendText(TTString)
        SessionNote.SelectionStart = SessionNote.Text.Length
        SessionNote.ScrollToCaret()
    End Sub

#End Region


#Region "Keys"


    Private Sub UndoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoToolStripMenuItem.Click
        SessionNote.Undo()
    End Sub

    Private Sub RedoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RedoToolStripMenuItem.Click
        SessionNote.Redo()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        SessionNote.SelectAll()
    End Sub

    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        SessionNote.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        ' Copy and the two paste commands act on whichever of the two text boxes has focus,
        ' matched by control name; with any other control focused they do nothing.
        If ActiveControl.Name = "SessionNote" Then
            SessionNote.Copy()
        ElseIf ActiveControl.Name = "TiTleBox" Then
            TiTleBox.Copy()
        End If

    End Sub
    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        If ActiveControl.Name = "SessionNote" Then
            SessionNote.Paste()
        ElseIf ActiveControl.Name = "TiTleBox" Then
            TiTleBox.Paste()
            ' Only a paste into the title box is followed by SetNormalTitleFont; a paste into the
            ' note keeps whatever formatting came in.
            SetNormalTitleFont()
        End If

    End Sub

    Private Sub PasteUnformattedTextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteUnformattedTextToolStripMenuItem.Click
        If ActiveControl.Name = "SessionNote" Then
            ' Asking for the Text data format pastes only the plain text from the clipboard,
            ' dropping rich formatting.
            SessionNote.Paste(DataFormats.GetFormat(DataFormats.Text))
        ElseIf ActiveControl.Name = "TiTleBox" Then
            TiTleBox.Paste(DataFormats.GetFormat(DataFormats.Text))
            SetNormalTitleFont()
        End If
    End Sub


    ''' <summary>
    ''' The displayed page is committed before the records move, so the shift carries its saved
    ''' content up one slot. The reset slot at CurrRecordDisplayed is then shown with the normal
    ''' font.
    ''' </summary>
    Private Sub InsertPageBefore_Click(sender As Object, e As EventArgs) Handles InsertPageBefore.Click
        CommitNote()
        ShiftPagesUp(CurrRecordDisplayed)
        ClearRecord()
        ChooseNormalFont_Click(DBNull.Value, e)
        DisplayRecord(CurrRecordDisplayed)
    End Sub
    ''' <summary>
    ''' Copies each record from NBRecords down to Insertpoint into the next slot, working from the
    ''' top down so no record is overwritten before it is copied. Example: NBRecords = 5,
    ''' Insertpoint = 3 copies 5 to 6, 4 to 5, then 3 to 4; NBRecords becomes 6 and slot 3 gets an
    ''' empty title and notes with the current time.
    ''' </summary>
    Private Sub ShiftPagesUp(ByVal Insertpoint As Short)
        Dim i, j As Integer
        ' The shift runs only while fewer than 300 records exist, so the highest slot written is
        ' index 300.
        If NBRecords < 300 Then
            For i = NBRecords To Insertpoint Step -1
                SessionRecords(i + 1).Title = SessionRecords(i).Title
                SessionRecords(i + 1).tstamp = SessionRecords(i).tstamp
                SessionRecords(i + 1).Notes = SessionRecords(i).Notes
                SessionRecords(i + 1).CreatedDate = SessionRecords(i).CreatedDate
                SessionRecords(i + 1).ModifiedDate = SessionRecords(i).ModifiedDate
                ' Only the first NLINKS links and captions are copied; the count itself is copied
                ' after them.
                If SessionRecords(i).NLINKS > 0 Then
                    For j = 1 To SessionRecords(i).NLINKS
                        SessionRecords(i + 1).Links(j) = SessionRecords(i).Links(j)
                        SessionRecords(i + 1).LinksCaptions(j) = SessionRecords(i).LinksCaptions(j)
                    Next j
                End If
                SessionRecords(i + 1).NLINKS = SessionRecords(i).NLINKS
            Next i
            NBRecords = NBRecords + 1
            SessionRecords(Insertpoint).Title = ""
            SessionRecords(Insertpoint).tstamp = 0.0
            SessionRecords(Insertpoint).Notes = ""
            SessionRecords(Insertpoint).CreatedDate = Now
            SessionRecords(Insertpoint).ModifiedDate = Now
            SessionRecords(Insertpoint).InitializeLinks()
            SessionRecords(Insertpoint).NLINKS = 0
        Else

            MsgBox("Cannot Insert. Too many pages in the labBook. Maximum allowed is " & MAXNBRECORDS, ErrorMsgBoxStyle)
        End If
    End Sub
    Private Sub FindReplace_Click(sender As Object, e As EventArgs) Handles FindReplaceMenuItem.Click
        FindAndReplace.Show()
    End Sub
    ''' <summary>
    ''' Clears the template and moves the menu check mark from the last chosen template item to
    ''' "None". That item is stored as Lastmnu so the next selection can uncheck it.
    ''' </summary>
    Private Sub NoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoTemplateToolStripMenuItem.Click
        CurrentPageTemplateFile = ""
        PageTemplate = ""
        TmplList0.Lastmnu.Checked = False
        NoTemplateToolStripMenuItem.Checked = True
        TmplList0.Lastmnu = NoTemplateToolStripMenuItem

        UpdateTitleBar("")
    End Sub



    ''' <summary>
    ''' Returns True only after a template is read successfully. It returns False when the file
    ''' cannot be located (with no message), when the version is wrong, or when any read error
    ''' occurs (both with a message).
    ''' </summary>
    Public Function ReadTemplate(ByVal Filename As String) As Boolean
        Dim textline() As String = {""}
        Dim filepath As String


        ReadTemplate = False
        filepath = GetFileLocation(Filename, False)
        If (filepath = String.Empty) Then
            Exit Function
        End If
        Try
            ' Fields are split on "^^^" and lines starting with "#" are skipped. Only the first
            ' field of each line is used.
            Using reader As New FileIO.TextFieldParser(filepath)
                reader.TextFieldType = FileIO.FieldType.Delimited
                reader.SetDelimiters("^^^")
                reader.CommentTokens = {"#"}
                textline = reader.ReadFields()
                ' The first record must begin with "LBVer1.0". A first field shorter than eight
                ' characters makes Substring throw, which lands in the Catch and is reported as a
                ' read error.
                If Trim(textline(0)).Substring(0, 8) = "LBVer1.0" Then 'current version
                    'correct file version
                    PageTemplate = String.Empty
                    While Not reader.EndOfData
                        textline = reader.ReadFields()
                        ' Example: lines "Goal^^^x" and "Result" after the header give
                        ' PageTemplate = "Goal" + newline + "Result" + newline, then the
                        ' underscore rule and a final newline.
                        PageTemplate = PageTemplate & textline(0) & Environment.NewLine
                    End While
                    PageTemplate = PageTemplate & "________________________" & Environment.NewLine
                    CurrentPageTemplateFile = filepath
                    UpdateTitleBar("")

                    ReadTemplate = True
                Else    'incorrect version
                    'somehow the file version is incorrect:
                    MsgBox("Warning: Incorrect version of the Labbook template File: Ignored", WarningMsgBoxStyle)
                    ReadTemplate = False
                End If
            End Using
        Catch
            ' textline starts as a one-element array, so before any line is read the message shows
            ' an empty line text.
            MsgBox("Error Reading template file:" & filepath & Environment.NewLine & "Line: " & If(IsNothing(textline), "", textline(0)) & Environment.NewLine & Err.Description, ErrorMsgBoxStyle)
            CurrentPageTemplateFile = ""
            ReadTemplate = False
        End Try
    End Function

    ''' <summary>
    ''' Builds RTF table markup with NbRows rows and NbCols columns after the Tableconfig dialog
    ''' returns OK, then appends it at the end of the note.
    ''' </summary>
    Private Sub InsertTable_Click(sender As Object, e As EventArgs) Handles InsertTable.Click
        Dim textblock As String
        Dim res As DialogResult
        Dim CsrPos As Integer
        Dim Tblwid As Integer
        Dim ColWid As Integer
        Dim Bwid As Integer
        Dim color As String
        Dim PosString As Integer
        Dim ii As Integer, jj As Integer, kk As Integer
        res = Tableconfig.ShowDialog()

        Bwid = 5
        ' Despite its name, this string holds the border settings: width Bwid (5) and a
        ' double-line border, applied to all four sides of each cell.
        color = "\brdrw" & Bwid & "\brdrdb "
        If res = System.Windows.Forms.DialogResult.OK Then
            Tblwid = SessionNote.Width
            CsrPos = 0
            ' Example: a note 600 wide with 3 columns gives 600 * 12 / 3 = 2400, minus 2 * 5 =
            ' 2390 per column.
            ColWid = CInt(((Tblwid * 12) / NbCols) - 2 * Bwid)
            textblock = ""
            For ii = 1 To NbRows
                textblock = textblock & "\trowd" & "\trleft0" + "\trgaph180 " & Environment.NewLine
                For jj = 1 To NbCols
                    textblock = textblock & "\clbrdrt" + color + "\clbrdrl" + color + "\clbrdrb" + color + "\clbrdrr" + color
                    If jj > 1 Then
                        textblock = textblock & "\clvertalt"
                    End If
                    ' Each cell's right edge is CsrPos plus jj column widths, so with 2390 per
                    ' column the edges fall at 2390, 4780 and 7170.
                    PosString = CsrPos
                    For kk = 1 To jj
                        PosString = PosString + ColWid
                    Next kk
                    textblock = textblock & "\cellx" & CStr(PosString) & Environment.NewLine
                Next jj
                For kk = 1 To NbCols
                    ' Every cell is an empty centered paragraph inside the table.
                    textblock = textblock & "\pard" & "\intbl\qc" + " {}" & "\cell" & Environment.NewLine
                Next kk
                textblock = textblock & "\row" & Environment.NewLine
            Next ii
            textblock = textblock & "\par"
            SessionNote.AppendText(Environment.NewLine)
            SessionNote.SelectionStart = SessionNote.Text.Length
            SessionNote.ScrollToCaret()
            ' Inserts a placeholder that shows up in the RTF as the escape \'80. The next line
            ' swaps that escape for the table markup. Only the last \'80 is the placeholder, since
            ' it was put at the end of the text; a euro sign earlier in the note stays.
            SessionNote.SelectedText = Chr(&H80)
            SessionNote.Rtf = New System.Text.RegularExpressions.Regex("\\'80", System.Text.RegularExpressions.RegexOptions.RightToLeft).Replace(SessionNote.Rtf, textblock, 1)
        End If
    End Sub
#End Region 'Keyboard

#Region "Multimedia"


    Private Sub TakeWebcamPicturesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TakeWebcamPicturesToolStripMenuItem.Click
        MainWebCam.Show()
    End Sub

    Private Sub AudioPlaybackrecordingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioPlaybackrecordingToolStripMenuItem.Click
        Audio.Show()
    End Sub

#End Region

#Region "Configuration_files"


    ''' <summary>
    ''' Each configuration editor handler opens EditConfig only while EditConfig_FileName is empty;
    ''' a request made while it holds a name is ignored. Type codes 1 to 7 identify which file is
    ''' being edited.
    ''' </summary>
    Private Sub MainConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainConfigToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            EditConfig_FileName = LBConfig_FileName
            ConfigFileType = 1
            EditConfig.Show()
        End If

    End Sub

    Private Sub ButtonConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConfigToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            EditConfig_FileName = ButtonConfig_FileName
            ConfigFileType = 2
            EditConfig.Show()
        End If
    End Sub

    Private Sub SoundConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoundConfigToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            EditConfig_FileName = SoundConfig_FileName
            ConfigFileType = 3
            EditConfig.Show()
        End If

    End Sub

    Private Sub AnnouncementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnouncementToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            EditConfig_FileName = Announce_FileName
            ConfigFileType = 4
            EditConfig.Show()
        End If

    End Sub

    Private Sub TemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemplateToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            ' When no template is loaded, CurrentPageTemplateFile is empty, so EditConfig is shown
            ' with an empty file name.
            EditConfig_FileName = CurrentPageTemplateFile
            ConfigFileType = 5
            EditConfig.Show()
        End If
    End Sub

    Private Sub DatabaseFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatabaseFormToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            EditConfig_FileName = Form_FileName
            ConfigFileType = 6
            EditConfig.Show()
        End If

    End Sub

    ''' <summary>
    ''' The notebook configuration can be edited only after a notebook file has been opened;
    ''' otherwise a warning is shown.
    ''' </summary>
    Private Sub NoteBookConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteBookConfigToolStripMenuItem.Click
        If EditConfig_FileName = String.Empty Then
            If NoteBook_FileName <> "" Then
                EditConfig_FileName = NoteBookConfig_FileName
                ConfigFileType = 7
                EditConfig.Show()
            Else
                MsgBox("You have To open a Note book first ", WarningMsgBoxStyle)
            End If
        End If
    End Sub
#End Region



End Class
