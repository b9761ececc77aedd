''' <summary>
''' Drives a find-and-replace dialog over the LabBook's session note, a RichTextBox that shows one
''' record (page) at a time. Each button handler reads the option boxes and passes them to
''' FindTextPage. That function either finds, and optionally replaces, one match from a start index,
''' or replaces every match on the current page or on pages 1 to NBRecords. Pos and Page carry the
''' search position and page between clicks: Find Next leaves Pos just past the selected match so
''' that Replace can step back over it. Moving to another page commits the note on screen before
''' DisplayRecord loads the next one.
''' </summary>
Public Class FindAndReplace

    ''' <summary>
    ''' Pos is where the next Find Next starts: one past the last match or replacement, or 0 for the
    ''' top of the page.
    ''' </summary>
    Private Pos As Integer
    ''' <summary>
    ''' Page is the record that Find Next and Replace All move on from; it starts as the record
    ''' shown when the dialog loads and wraps from NBRecords back to 1.
    ''' </summary>
    Private Page As Integer
    Private temp As Integer

    ''' <summary>
    ''' Each load resets the options to a whole-word, case-insensitive search of the current page,
    ''' and starts from the top of the record then on screen.
    ''' </summary>
    Private Sub FindAndReplace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FindBox.Text = ""
        ReplaceBox.Text = ""
        CaseSensitive.Checked = False
        WholeWord.Checked = True
        CurPage.Checked = True
        Pos = 0
        Page = CurrRecordDisplayed
    End Sub

    ''' <summary>
    ''' Returns the index of the match found, or -1 when there is none; in the replace-all branch
    ''' the inner loop ends only once Find returns -1, so -1 comes back whenever a page was
    ''' searched. Inside this function WholeWord is the Boolean parameter, which hides the check box
    ''' of the same name.
    ''' </summary>
    Public Function FindTextPage(TXTPage As RichTextBox, Start As Integer, FindText As String, ReplaceText As String, FindOnly As Boolean, ReplaceAll As Boolean, MatchCase As Boolean, WholeWord As Boolean) As Integer

        Dim ret As Integer
        Dim Nb As Integer

        ' On any error the message below is shown and the function ends with its implicit value 0,
        ' because the Return statement is skipped.
        On Error GoTo Err

        Select Case ReplaceAll
            '----------------- Default Case -------------------------
            Case False
                If MatchCase = True Then
                    If WholeWord = True Then
                        ret = TXTPage.Find(FindText, Start, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                    Else
                        ret = TXTPage.Find(FindText, Start, RichTextBoxFinds.MatchCase)
                    End If
                Else
                    If WholeWord = True Then
                        ret = TXTPage.Find(FindText, Start, RichTextBoxFinds.WholeWord)
                    Else
                        ret = TXTPage.Find(FindText, Start, RichTextBoxFinds.None)
                    End If
                End If
                ' Mono's Find returns the match without selecting it, so the match, or nothing, is
                ' selected here.
                If ret >= 0 Then TXTPage.Select(ret, FindText.Length) Else TXTPage.SelectionLength = 0

                'Check if I have highlighted String
                If TXTPage.SelectionLength <> 0 Then
                    If FindOnly = False Then TXTPage.SelectedText = ReplaceText
                Else
                    ' With Entire LabBook chosen no message appears, so Find Next can move on to
                    ' the next page silently.
                    If CurPage.Checked = True Then MsgBox("The text " & FindText & " was not found on this page.")
                End If

                '------------- Find And Replace all -----------------------

            Case True
                If ReplaceAll = True Then
                    Dim i As Integer
                    Dim NbTot As Integer = 0
                    ' The pages to process default to the one on screen; Entire LabBook widens the
                    ' range to records 1 through NBRecords.
                    Dim p1 As Integer = CurrRecordDisplayed
                    Dim p2 As Integer = CurrRecordDisplayed
                    If EntireLabBook.Checked Then
                        p1 = 1
                        p2 = NBRecords
                    End If
                    ' The page on screen is saved first, so text typed since the last save is kept.
                    RecordingSession.CommitNote()
                    For i = p1 To p2
                        CurrRecordDisplayed = i
                        RecordingSession.DisplayRecord(i)
                        TXTPage = RecordingSession.SessionNote
                        ' Each page is searched from index 0 whatever Start was passed in.
                        Start = 0
                        ret = 0
                        Nb = 0
                        While ret >= 0
                            If MatchCase = True Then
                                If WholeWord = True Then
                                    ret = TXTPage.Find(FindText, ret, RichTextBoxFinds.WholeWord Or RichTextBoxFinds.MatchCase)
                                Else
                                    ret = TXTPage.Find(FindText, ret, RichTextBoxFinds.MatchCase)
                                End If
                            Else
                                If WholeWord = True Then
                                    ret = TXTPage.Find(FindText, ret, RichTextBoxFinds.WholeWord)
                                Else
                                    ret = TXTPage.Find(FindText, ret, RichTextBoxFinds.None)
                                End If
                            End If
                            If ret >= 0 Then TXTPage.Select(ret, FindText.Length) Else TXTPage.SelectionLength = 0
                            If TXTPage.SelectionLength <> 0 Then
                                TXTPage.SelectedText = ReplaceText
                                Nb += 1
                                ' For example, cat at index 4 replaced by cats resumes the search
                                ' at 8, after the new text.
                                If ret >= 0 Then ret += ReplaceText.Length
                            End If
                        End While
                        ' Each page is committed after its replacements, before the next
                        ' DisplayRecord replaces the note's text.
                        RecordingSession.CommitNote()
                        NbTot = NbTot + Nb
                    Next
                    MsgBox("Found " & NbTot & " occurrence(s)")
                End If

        End Select

        Return ret

Err:    MsgBox("An error occured while searching the LabBook" & Environment.NewLine & Err.Description, DataMngmnt.ErrorMsgBoxStyle)

    End Function
    ' ******************************************************************************************
    '                    Find Next Button
    'Finds the next occurrence of FindBox.text in the LabBook.
    ' ******************************************************************************************
    Private Sub FindNext_Click(sender As Object, e As EventArgs) Handles FindNext.Click

        Dim cnt As Integer = 0
        Dim ret As Boolean

        ' Each pass searches the current page from Pos; on a miss with Entire LabBook checked it
        ' commits the page, loads the next one and searches it from the top. cnt counts the pages
        ' tried, so with NBRecords = 3 and no match anywhere it searches the start page, the three
        ' pages after it (the start page again from the top), and stops when cnt reaches 4.
        Do

            ' A previous match that ended exactly at the end of the page leaves Pos equal to the
            ' text length, so the search is skipped and the next page is loaded.
            ret = ((Pos = RecordingSession.SessionNote.Text.Length) And EntireLabBook.Checked And cnt <= NBRecords)
            If ret = True Then cnt += 1 : GoTo jo30

            If CaseSensitive.Checked = True Then
                If WholeWord.Checked = True Then
                    ' FindTextPage returns -1 on a miss, which makes Pos FindBox.Text.Length - 1;
                    ' on a hit Pos becomes the index just past the match.
                    Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, True, False, True, True) + FindBox.Text.Length
                Else
                    Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, True, False, True, False) + FindBox.Text.Length
                End If
            Else
                If WholeWord.Checked = True Then
                    Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, True, False, False, True) + FindBox.Text.Length
                Else
                    Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, True, False, False, False) + FindBox.Text.Length
                End If
            End If
            RecordingSession.SessionNote.Focus()

            cnt += 1
            ' Pos <= length - 1 holds only after a miss, since a hit at index 0 or later gives Pos
            ' >= length; for cat, a miss gives 2 and a hit at 0 gives 3.
            ret = (Pos <= FindBox.Text.Length - 1 And EntireLabBook.Checked And cnt <= NBRecords)
            If ret = False Then
                Exit Do
            Else
                RecordingSession.CommitNote()
            End If
jo30:
            If Page < NBRecords Then
                Page = Page + 1
            Else
                Page = 1
            End If
            CurrRecordDisplayed = Page
            RecordingSession.DisplayRecord(Page)
            Pos = 0
        Loop

        temp = RecordingSession.SessionNote.Text.Length
        ' After a miss, Pos goes back to 0 so the next click starts at the top of the page now
        ' shown.
        ret = Pos <= FindBox.Text.Length - 1
        If ret = True Then Pos = 0

    End Sub


    Private Sub Replace_Click(sender As Object, e As EventArgs) Handles Replace.Click

        ' Step back over the match that Find Next has just selected, so the search finds it again
        ' and replaces it. After a Replace nothing is selected and the search goes on from Pos.
        If Pos - FindBox.Text.Length >= 0 And RecordingSession.SessionNote.SelectionLength > 0 Then
            Pos = Pos - FindBox.Text.Length
        End If
        ' With FindOnly False the match at or after Pos is selected and overwritten; for example
        ' cat found by Find Next at 10 leaves Pos 13, the step back gives 10, and replacing with
        ' dog sets Pos to 13.
        If CaseSensitive.Checked = True Then
            If WholeWord.Checked = True Then
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, False, True, True)
            Else
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, False, True, False)
            End If
        Else
            If WholeWord.Checked = True Then
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, False, False, True)
            Else
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, False, False, False)
            End If
        End If
        RecordingSession.SessionNote.Focus()
        ' The next search starts after the inserted text, so a replacement that holds the search
        ' text is not found again.
        If Pos = -1 Then Pos = 0 Else Pos += ReplaceBox.Text.Length

    End Sub


    Private Sub ReplaceAll_Click(sender As Object, e As EventArgs) Handles ReplaceAll.Click

        If Pos - FindBox.Text.Length >= 0 Then Pos = Pos - FindBox.Text.Length
        ' In the replace-all branch FindTextPage searches each chosen page from index 0 and shows
        ' the total count at the end.
        If CaseSensitive.Checked = True Then
            If WholeWord.Checked = True Then
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, True, True, True)
            Else
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, True, True, False)
            End If
        Else
            If WholeWord.Checked = True Then
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, True, False, True)
            Else
                Pos = FindTextPage(RecordingSession.SessionNote, Pos, FindBox.Text, ReplaceBox.Text, False, True, False, False)
            End If
        End If

        ' FindTextPage has left the last processed record on screen; this commits it and then
        ' shows the record after Page, wrapping to 1.
        If Pos = -1 And EntireLabBook.Checked = True Then
            RecordingSession.CommitNote()
            If Page < NBRecords Then
                Page = Page + 1
            Else
                Page = 1
            End If
            CurrRecordDisplayed = Page
            RecordingSession.DisplayRecord(Page)
        End If
        ' Pos 0 makes the next Find Next start at the top of the page now shown.
        If Pos = -1 Then Pos = 0

    End Sub

End Class
