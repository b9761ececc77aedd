' Handles the page-editing side of the recording form: moving between session records, stamping
' events and file links into the note with timestamps, and formatting the rich-text note. GetTime
' builds each event's timestamp from the local clock and then prepends a reading from every
' acquisition source that is switched on; Do_UserButton and LinkFile_Click both take this time
' before appending text. Navigation handlers always call CommitNote before changing
' CurrRecordDisplayed and calling DisplayRecord, so the page being left is stored first.
' Formatting handlers act on the RichTextBox selection, and ChangeSpacing rewrites the raw RTF.
#Region "Imports"
Imports System.Threading
#End Region

Partial Friend Class RecordingSession
	Inherits System.Windows.Forms.Form

	Public Sub ClearRecord()
		'clear each of the information boxes on the form
		
		SessionNote.Text = ""
		' The record number box shows CurrRecordDisplayed, which ViewNext_Click sets to one past
		' the last record before clearing, so a blank page is labelled with its future number.
		RecNB.Text = CStr(CurrRecordDisplayed)
		CrDateLabel.Text = ""
		MoDateLabel.Text = ""
		NbLinksLbl.Text = "0" 'set links to none
		TiTleBox.Text = ""
		
		' Both the selection font and the control's base font are reset, so text typed or appended
		' next starts in the default regular font.
		SessionNote.SelectionFont = New Font(DefaultFontName, DefaultFontSize, FontStyle.Regular)
		
		SessionNote.Font = New Font(DataMngmnt.DefaultFontName, DataMngmnt.DefaultFontSize, FontStyle.Regular)
		
		SessionNote.SelectionColor = Color.Black
		
		' After clearing, the page template is appended, and PageTemplate is then reassigned to
		' whatever the note now holds.
		If PageTemplate <> "" Then
			SessionNote.AppendText(PageTemplate)
		End If
		PageTemplate = SessionNote.Text
	End Sub
	
	
	
	''' <summary>
	''' Returns the wall-clock time as text. Parts are not zero-padded, so 09:05:07.042 renders as
	''' "9:5:7.42" followed by a tab, and Simple drops the milliseconds and the tab.
	''' </summary>
	Function TimeToMillisecond(Optional ByVal Simple As Boolean = False) As String
		On Error Resume Next
		Dim TimeStr As String
		Dim MyTime As Date
		MyTime = Date.Now
		If Simple Then
			TimeStr = MyTime.Hour & ":" & MyTime.Minute & ":" & MyTime.Second
		Else
			TimeStr = MyTime.Hour & ":" & MyTime.Minute & ":" & MyTime.Second & "." & MyTime.Millisecond & vbTab
		End If
		'To be used to synchronize
		If ShowMilliSecTimeFromMidnight Then
			' Milliseconds since midnight, e.g. 01:02:03.456 gives 1000*(3600+120+3)+456 =
			' 3723456, shown in brackets after the clock time.
			TimeStr = TimeStr & " [" & (1000 * (CInt(MyTime.Hour * 60 * 60) + CInt(MyTime.Minute * 60) + CInt(MyTime.Second)) + CInt(MyTime.Millisecond)) & "] " & vbTab
		End If
		TimeToMillisecond = TimeStr
	End Function
	
	
	''' <summary>
	''' Starts from the local time and prefixes one stamp per enabled source. Since each prefix goes
	''' on the left, the last source checked ends up first, e.g. with Tracker and BBox on: "[bbox]
	''' [tracker]  local".
	''' </summary>
	Function GetTime(Optional ByVal Simple As Boolean = False) As String
		Dim CheetahTime As String
		Dim OutString As String = "                                                  "
		Dim RetVal As Integer
		
		CheetahTime = TimeToMillisecond(Simple)
		If CheetahOn Then
			' The reply is written into OutString, which is pre-filled with spaces; its first two
			' characters are dropped before the rest is shown in parentheses.
			ConnectToCheetah.mNetComClient.SendCommand("-GetTimeStamp", OutString)
			Dim tStr As String
			tStr = OutString.Substring(2)
			CheetahTime = "(" & tStr & ")  " & CheetahTime
		End If
		If TrackerOn Then
			CheetahTime = "[" & CStr(TrackVi.GetControlValue("Time Stamp")) & "]  " & CheetahTime
		End If
		If EmpathyOn Then
			CheetahTime = "[" & CStr(EPvi.GetControlValue("Tstamp")) & "]  " & CheetahTime
		End If
		If VideoRecordOn Then
			' The video sources add their frame number next to their own timestamp.
			CheetahTime = "[" & CStr(VRvi.GetControlValue("Tstamp")) & " (Frame:" & CStr(VRvi.GetControlValue("Frame number")) & ")]  " & CheetahTime
		End If
		If DualVideoRecordOn Then
			CheetahTime = "[" & CStr(DVRvi.GetControlValue("Tstamp")) & " (Frame:" & CStr(DVRvi.GetControlValue("Frame number")) & ")]  " & CheetahTime
		End If
		If TripleVideoRecordOn Then
			CheetahTime = "[" & CStr(TVRvi.GetControlValue("Tstamp")) & " (Frame:" & CStr(TVRvi.GetControlValue("Frame number")) & ")]  " & CheetahTime
		End If
		
		If DeuteronOn Then
			Dim DeutTime As Double
			' The Deuteron time is only shown when the call returns 0; otherwise the stamp is
			' silently left out.
			RetVal = DeutGetTime(101, DeutTime)
			If RetVal = 0 Then CheetahTime = "[" & CStr(DeutTime) & "]  " & CheetahTime
		End If
		
		If BBoxOn Then
			CheetahTime = "[" & CStr(BBoxVi.GetControlValue("Tstamp")) & "]  " & CheetahTime
		End If
		
		GetTime = CheetahTime
	End Function
	
	Private Sub ViewPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ViewPrevious.Click
		
		' The record number is read back from the text box, so the page shown there is the one
		' committed before moving.
		CurrRecordDisplayed = CShort(RecNB.Text)
		CommitNote()
		
		' Record 1 is the first page; on it the click only commits and stays.
		If CurrRecordDisplayed > 1 Then
			CurrRecordDisplayed = CurrRecordDisplayed - 1
			DisplayRecord((CurrRecordDisplayed))
		End If
		
		
	End Sub
	
	Private Sub ViewNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ViewNext.Click
		
		CurrRecordDisplayed = CShort(RecNB.Text)
		CommitNote()
		' Below the last record this steps forward; on the last record it moves one past NBRecords
		' and shows a blank page for a new record. Beyond that nothing happens.
		If CurrRecordDisplayed < NBRecords Then
			CurrRecordDisplayed = CurrRecordDisplayed + 1
			DisplayRecord(CurrRecordDisplayed)
		ElseIf CurrRecordDisplayed = NBRecords Then
			CurrRecordDisplayed = CurrRecordDisplayed + 1
			ClearRecord()
			' Resets the note font after ClearRecord, using this click's own sender and event
			' arguments.
			ChooseNormalFont_Click(eventSender, eventArgs)
		End If
	End Sub
	
	Private Sub LinkFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LinkAFile.Click
		Dim LinkFileName As String
		Dim Result As DialogResult
		Dim CurrLinks As Short
		Dim CurrTime As String
		On Error GoTo ErrorHandler
		
		' The time is taken before the file dialog opens, so the stamp marks the click rather than
		' the moment a file was picked.
		CurrTime = GetTime()
		
		CurrLinks = SessionRecords(CurrRecordDisplayed).NLINKS
		
		Select Case CurrLinks
			' Links are stored from slot 1 upward and NLINKS counts them: with NLINKS = 2 the new
			' file goes in slot 3. Cancelling the dialog returns before the count changes.
			Case Is < MAXNBLINKS
				OpenFileDialog.Filter = "All Files (*.*)|*.*"
				OpenFileDialog.FileName = ""
				Result = OpenFileDialog.ShowDialog()
				If Result = Windows.Forms.DialogResult.Cancel Then
					Exit Sub
				End If
				LinkFileName = OpenFileDialog.FileName
				SessionRecords(CurrRecordDisplayed).NLINKS = CurrLinks + 1
				SessionRecords(CurrRecordDisplayed).Links(CurrLinks + 1) = LinkFileName
				Dim CurrLinkCaption As String
				CurrLinkCaption = InputBox("Please Enter a Comment for this Link")
				SessionRecords(CurrRecordDisplayed).LinksCaptions(CurrLinks + 1) = CurrLinkCaption
				NbLinksLbl.Text = CStr(CurrLinks + 1)
				Dim NextNote As String
				NextNote = Environment.NewLine & "Link Comment: " & CurrTime & " -> " & CurrLinkCaption & Environment.NewLine & "file://" & LinkFileName & Environment.NewLine
				SessionNote.AppendText(NextNote)
				SessionNote.SelectionStart = SessionNote.Text.Length
				SessionNote.ScrollToCaret()
				' Marks the page as changed.
				AnyLBChanges = True
			Case Else
				MsgBox("Exceeding number of allowed links on this page")
		End Select
		Exit Sub
ErrorHandler: 
		MsgBox("An error occured while linking the file." & Chr(13) & Chr(10) & "Description: " & Err.Description)
	End Sub
	
	Private Sub ViewCurLinks_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ViewCurLinks.Click
		If SessionRecords(CurrRecordDisplayed).NLINKS > 0 Then
			LinkView.Show()
		End If
	End Sub
	
	Private Sub LTimers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LTimers.Click
		LabTimers.Show()
	End Sub
	
	Private Sub LCounters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCounters.Click
		LabCounters.Show()
	End Sub
	
	''' <summary>
	''' Index is zero-based, matching the User button array, while UserBtn settings are one-based,
	''' hence Index + 1 throughout.
	''' </summary>
	Private Sub Do_UserButton(ByVal Index As Integer)
		Dim CurrTime As String
		Dim OutString As String = "                                                  "
		Dim RetVal As Integer

		CurrTime = GetTime() 'Get current time
		Dim NewEvent As String
		Dim ExistsNewEvent As Boolean = False
		NewEvent = ""
		' A button whose event text is exactly "Note:" asks for free text instead; an empty answer
		' ends the handler with nothing logged, sent, timed or played.
		If UserBtn(Index + 1).EventString = "Note:" Then
			Dim Nt As String
			Nt = InputBox("Input the comment below", "Note")
			If Nt.Length > 0 Then
				NewEvent = Nt
				ExistsNewEvent = True
			End If
		Else
			NewEvent = UserBtn(Index + 1).EventString
			ExistsNewEvent = True
		End If
		If ExistsNewEvent Then
			Dim eAction As String
			Dim ActionResult As String
			eAction = UserBtn(Index + 1).Action
			If eAction <> String.Empty Then
				' The action's result text is appended to the event, so an unknown action leaves "
				' !Action Not Found!" in the logged line.
				ActionResult = DoButtonAction(eAction)
				NewEvent += ActionResult
			End If
			' The caret is moved to the end before the colour change, so the chosen colour applies
			' to the appended text and not to some earlier selection.
			SessionNote.SelectionStart = SessionNote.Text.Length
			Dim OldColor As System.Drawing.Color
			OldColor = SessionNote.SelectionColor
			If ButtonTextCol Then
				SessionNote.SelectionColor = User(Index).BackColor
			End If
			' A leading "*" marks an event to print in bold; the asterisk is removed before the
			' text is logged and before it is sent to any source.
			If NewEvent(0) = "*" Then
				'Print with Bold Font
				NewEvent = NewEvent.Remove(0, 1)
				Dim ArchToAdd As String = Environment.NewLine & CurrTime & " -> " & NewEvent
				SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints, FontStyle.Bold)
				SessionNote.AppendText(ArchToAdd)
				' A regular single space is appended after the bold text so that later typing does
				' not continue in bold.
				SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints, FontStyle.Regular)
				'Create a Normal Space at the end of the bold text
				SessionNote.AppendText(" ")
			Else
				Dim ArchToAdd As String = Environment.NewLine & CurrTime & " -> " & NewEvent
				SessionNote.AppendText(ArchToAdd)
			End If
			SessionNote.SelectionColor = OldColor
			SessionNote.SelectionStart = SessionNote.Text.Length
			SessionNote.ScrollToCaret()
			If CheetahOn Then
				' Double quotes inside the event are turned into single quotes so they cannot
				' close the quoted argument of the PostEvent command.
				ConnectToCheetah.mNetComClient.SendCommand("-PostEvent """ & NewEvent.Replace("""", "'") & """ 0 0", OutString)
			End If
			If TrackerOn Then
				TrackVi.SetControlValue("Event to record:", NewEvent)
				TrackVi.SetControlValue("Commit?", 1)
			End If
			If VideoRecordOn Then
				' Each video source only receives the comment while its "Save?" control is true.
				Dim VRSave As Boolean = CBool(VRvi.GetControlValue("Save?"))
				If VRSave Then
					VRvi.SetControlValue("Comment", NewEvent)
					VRvi.SetControlValue("Commit", 1)
				End If
			End If
			If DualVideoRecordOn Then
				Dim VRSave As Boolean = CBool(DVRvi.GetControlValue("Save?"))
				If VRSave Then
					DVRvi.SetControlValue("Comment", NewEvent)
					DVRvi.SetControlValue("Commit", 1)
				End If
			End If
			If TripleVideoRecordOn Then
				Dim VRSave As Boolean = CBool(TVRvi.GetControlValue("Save?"))
				If VRSave Then
					TVRvi.SetControlValue("Comment", NewEvent)
					TVRvi.SetControlValue("Commit", 1)
				End If
			End If
			If DeuteronOn Then
				Dim DeuteronString As String = "-->" + NewEvent
				RetVal = DeutSendComment(DeuteronString)
				If RetVal <> 0 Then
					MsgBox("Could not send event to Deuteron: Make sure software and hardware are BOTH on")
				End If
			End If
			' A negative Timer setting means the button drives no timer. Otherwise the start comes
			' from the timer label's current value: when idle, time of day plus that value; when
			' running, time of day plus the button's countdown value minus the label value.
			If UserBtn(Index + 1).Timer >= 0 Then
				Dim WhichTimer As Integer
				Dim WhichTimerStartDate As TimeSpan
				WhichTimer = UserBtn(Index + 1).Timer
				WhichTimerStartDate = TimeSpan.Parse(LabTimers.LabTimerLbl(WhichTimer).Text)
				If Not Timer(WhichTimer).InProgress Then
					Timer(WhichTimer).Start = TimeOfDay.Add(WhichTimerStartDate)
				Else
					Timer(WhichTimer).Start = TimeOfDay.Add(UserBtn(Index + 1).TimerCntDwnValue).Subtract(WhichTimerStartDate)
				End If
				LabTimers.LabTimer(WhichTimer).Enabled = True
			End If
			Dim SoundNumber As Integer
			SoundNumber = UserBtn(Index + 1).Sound
			' The sound plays last, after all sources have been sent the event; PlaySound does
			' nothing for 0 or out-of-range numbers.
			PlaySound(SoundNumber)
		End If
		
	End Sub
	Private Function DoButtonAction(ByVal Action As String) As String
		Dim ActionLower As String
		ActionLower = LCase(Action)
		' Matching ignores case, spaces and apostrophes, e.g. "Manual On" and "manual'on" both
		' match "manualon", but the unmodified text is passed on to DoSndPAction.
		ActionLower = ActionLower.Replace(" ", "").Replace("'", "")
		Dim Result As String
		Select Case ActionLower
			Case "manualon", "manualoff", "triggeredon", "triggeredoff", "replayon", "replayoff"
				Result = SoundPlayerInteractionWindow.DoSndPAction(Action)
			Case Else
				Result = " !Action Not Found!"
		End Select
		Return Result
	End Function
	Private Sub User_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles User.Click
		Dim Index As Short = User.GetIndex(CType(eventSender, System.Windows.Forms.Button))
		Do_UserButton(Index)
	End Sub
	
	Private Sub User_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles User.KeyDown
		Dim KeyCode As Short = CShort(eventArgs.KeyCode)
		' Modifier bits are shifted down from KeyData here.
		Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
		Dim KeyPressed As Short
		' Every button whose key letter matches the pressed key fires, so two buttons sharing a
		' key both log an event; KeyPressed is one-based and is converted back to the zero-based
		' index.
		For KeyPressed = 1 To NUSERBUTTONS
			If LCase(Chr(KeyCode)) = LCase(UserBtn(KeyPressed).Key) Then
				Do_UserButton(KeyPressed - 1)
			End If
		Next KeyPressed
		
	End Sub
	
	''' <summary>
	''' Plays notes one after another on the calling thread, so the caller waits until the whole
	''' tune ends; REST notes are silent pauses of the same duration.
	''' </summary>
	Protected Shared Sub PlayTune(ByVal tune As DataMngmnt.Note())
		For Each Myn As DataMngmnt.Note In tune
			If Myn.NoteTone = DataMngmnt.Tone.REST Then
				Thread.Sleep(Myn.NoteDuration)
			Else
				Console.Beep(Myn.NoteTone, Myn.NoteDuration)
			End If
		Next
	End Sub

	Public Sub PlaySound(ByVal snd As Integer)
		Dim nFreq As Integer
		Dim sFilePat As String = ""
		' Sound numbers run from 1 to NUSERSOUNDS; 0 or anything outside that range plays nothing.
		If (snd > 0) And (snd <= NUSERSOUNDS) Then
			Select Case Sounds(snd).Type
				Case 1 'Beep
					Console.Beep(Sounds(snd).Frequency, Sounds(snd).Duration)
				Case 2 'Type is File
					Dim FileName As String
					FileName = Sounds(snd).FileName
					If FileName <> "" Then
						' File sounds play in the background and return at once, unlike beeps and
						' tunes, which block until finished.
						My.Computer.Audio.Play(FileName, AudioPlayMode.Background)
					End If
				Case 3 'TYPE IS TUNE
					Select Case Sounds(snd).Name
						Case "Mary"
							PlayTune(DataMngmnt.Mary)
						Case "Beep"
							System.Console.Beep(400, 400)
						Case "Noise"
							' A rising then falling sweep in 2 ms steps: nFreq 3 gives 3*6+50 = 68
							' Hz and nFreq 300 gives 1850 Hz.
							For nFreq = 3 To 300 Step 3
								Console.Beep(nFreq * 6 + 50, 2)
							Next
							For nFreq = 300 To 3 Step -3
								Console.Beep(nFreq * 6 + 50, 2)
							Next
					End Select
			End Select
		End If
	End Sub
	
	Private Sub Link_Clicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles SessionNote.LinkClicked
		Try
			' The link text is handed to the shell, so file links open in whatever program is
			' associated with the file type.
			System.Diagnostics.Process.Start(e.LinkText)
		Catch
			MsgBox("Link Error: " & Err.Description, ErrorMsgBoxStyle)
		End Try
	End Sub
	Private Sub NoteContextMenu_Opening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteContextMenu.Opening
		' The menu is rebuilt each time it opens, so it always reflects the current records and
		' their titles.
		NoteContextMenu.Items.Clear()
		If NBRecords > 0 Then
			Dim i As Integer
			For i = 1 To NBRecords
				Dim NextIt As String
				NextIt = CStr(i) + ":" + SessionRecords(i).Title
				Dim NxtItem As New ToolStripMenuItem(NextIt)
				' The record number is kept in Tag and read back by NoteContextMenu_clicked.
				NxtItem.Tag = i
				NoteContextMenu.Items.Add(NxtItem)
			Next
		End If
	End Sub
	Private Sub NoteContextMenu_clicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles NoteContextMenu.ItemClicked
		
		Dim CurIt As Integer
		CurIt = e.ClickedItem.Tag
		' Items are numbered 1 to NBRecords, so the item count bounds a valid record number.
		If CurIt > 0 And CurIt <= NoteContextMenu.Items.Count Then
			CommitNote()
			CurrRecordDisplayed = CShort(CurIt)
			DisplayRecord(CurIt)
		End If
	End Sub
	
	Private Sub Caldr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Caldr.Click
		If Calendar.Visible Then
			Calendar.Visible = False
		Else
			If NBRecords > 0 Then
				Dim i As Integer
				' Creation dates of all records are shown in bold, and the calendar opens at the
				' current page's date; a new page has no date yet.
				Calendar.RemoveAllBoldedDates()
				For i = 1 To NBRecords
					Calendar.AddBoldedDate(SessionRecords(i).CreatedDate)
				Next i
				If CurrRecordDisplayed <= NBRecords Then Calendar.SetDate(SessionRecords(CurrRecordDisplayed).CreatedDate)
			End If
			Calendar.Visible = True
		End If
	End Sub
	
	Private Sub Calendar_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
		
		If NBRecords > 0 Then
			
			' NextDatePage is kept between date selections, so choosing the same date again moves on to
			' the next record created that day. After a search finds no more matches, it restarts from
			' record 1.
			Do While NextDatePage <= NBRecords
				' Only the date parts are compared, so the time of creation does not matter.
				If Calendar.SelectionStart.Date = SessionRecords(NextDatePage).CreatedDate.Date Then
					CommitNote()
					CurrRecordDisplayed = CShort(NextDatePage)
					DisplayRecord(NextDatePage)
					NextDatePage = NextDatePage + 1
					Exit Sub
				End If
				NextDatePage = NextDatePage + 1
			Loop 
			
			NextDatePage = 1
		End If
	End Sub
	
	Private Sub SessionNote_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SessionNote.Click
		
		' SelectionFont is Nothing when the selection mixes fonts; the size label is then left as
		' it was.
		If Not IsNothing(SessionNote.SelectionFont) Then FontSizeLbl.Text = CStr(SessionNote.SelectionFont.SizeInPoints)
	End Sub
	
	Private Sub ChooseFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseFont.Click
		On Error GoTo Err1
		
		If Not IsNothing(SessionNote.SelectionFont) Then
			' The dialog opens on the selection's current font when there is a single one.
			FontDialog.Font = SessionNote.SelectionFont
		End If
		
		FontDialog.ShowApply = False
		If FontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			
			SessionNote.SelectionFont = FontDialog.Font
		End If
		
		FontSizeLbl.Text = CStr(SessionNote.SelectionFont.SizeInPoints)
		Exit Sub
Err1: 
		MsgBox("Error in Font Choice", ErrorMsgBoxStyle)
	End Sub
	
	Private Sub TextSizeUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextSizeUp.Click
		' Steps of 2 points. No step is taken once the size reaches 36 or more, nor while the
		' selection spans several fonts (SelectionFont is Nothing).
		If IsNothing(SessionNote.SelectionFont) Then Exit Sub
		If SessionNote.SelectionFont.SizeInPoints < 36 Then SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints + 2, SessionNote.SelectionFont.Style)
		FontSizeLbl.Text = CStr(SessionNote.SelectionFont.SizeInPoints)
	End Sub
	
	Private Sub TextSizeMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextSizeMinus.Click
		' Steps of 2 points. No step is taken once the size is 3 or less, nor while the selection
		' spans several fonts.
		If IsNothing(SessionNote.SelectionFont) Then Exit Sub
		If SessionNote.SelectionFont.SizeInPoints > 3 Then SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints - 2, SessionNote.SelectionFont.Style)
		FontSizeLbl.Text = CStr(SessionNote.SelectionFont.SizeInPoints)
	End Sub
	
	
	Private Sub ChooseColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseColor.Click
		On Error GoTo Err1
		' The dialog opens on the control's base text colour, not on the selection's colour.
		ColorDialog.Color = SessionNote.ForeColor
		
		If ColorDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			
			SessionNote.SelectionColor = ColorDialog.Color
		End If
		Exit Sub
Err1: 
		MsgBox("Error in Color Choice", ErrorMsgBoxStyle)
	End Sub
	
	Private Sub AllignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllignLeft.Click
		
		SessionNote.SelectionAlignment = HorizontalAlignment.Left
	End Sub
	
	Private Sub AlignCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrCenter.Click
		
		SessionNote.SelectionAlignment = HorizontalAlignment.Center
	End Sub
	
	Private Sub AlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignRight.Click
		
		SessionNote.SelectionAlignment = HorizontalAlignment.Right
	End Sub
	
	Private Sub Bullets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bullets.Click
		' The indent is set before bullets are switched on for the selected paragraphs.
		SessionNote.BulletIndent = 30
		SessionNote.SelectionBullet = True
	End Sub
	
	Private Sub ChooseNormalFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseNormalFont.Click
		'To reset selection to Normal Font
		SessionNote.SelectionFont = New Font(DefaultFontName, DefaultFontSize, FontStyle.Regular)
		' Both selection and base font go back to the defaults, and the colour back to black.
		SessionNote.Font = New Font(DefaultFontName, DefaultFontSize, FontStyle.Regular)
		SessionNote.SelectionColor = Color.Black
	End Sub
	''' <summary>
	''' Formats the whole title as Arial 11 bold, black and centred.
	''' </summary>
	Private Sub SetNormalTitleFont()
		TiTleBox.SelectAll()
		TiTleBox.SelectionFont = New Font("Arial", 11, FontStyle.Bold)
		TiTleBox.SelectionColor = Color.Black
		TiTleBox.SelectionAlignment = HorizontalAlignment.Center
	End Sub
	Private Sub ChooseBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseBold.Click
		On Error GoTo Err1
		If Not IsNothing(SessionNote.SelectionFont) Then
			' Xor toggles only the bold bit and keeps the other styles, e.g. Bold+Italic becomes
			' Italic and Italic becomes Bold+Italic.
			SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints, SessionNote.SelectionFont.Style Xor FontStyle.Bold)
		End If
		Exit Sub
Err1: 
		MsgBox("Error", ErrorMsgBoxStyle)
	End Sub
	
	Private Sub ChooseItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseItalic.Click
		On Error GoTo Err2
		If Not IsNothing(SessionNote.SelectionFont) Then
			SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints, SessionNote.SelectionFont.Style Xor FontStyle.Italic)
		End If
		Exit Sub
Err2: 
		MsgBox("Error", ErrorMsgBoxStyle)
	End Sub
	
	Private Sub ChooseUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChooseUnderline.Click
		On Error GoTo Err1
		If Not IsNothing(SessionNote.SelectionFont) Then
			SessionNote.SelectionFont = New Font(SessionNote.SelectionFont.OriginalFontName, SessionNote.SelectionFont.SizeInPoints, SessionNote.SelectionFont.Style Xor FontStyle.Underline)
		End If
		Exit Sub
Err1: 
		MsgBox("Error", ErrorMsgBoxStyle)
	End Sub
	
	Private Sub SingleSpaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleSpaceToolStripMenuItem.Click
		ChangeSpacing(1.0)
	End Sub
	
	Private Sub onepointfiveSpaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles onepointfiveSpaceToolStripMenuItem.Click
		ChangeSpacing(1.5)
	End Sub
	
	Private Sub DoubleSpaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoubleSpaceToolStripMenuItem.Click
		ChangeSpacing(2.0)
	End Sub
	
	''' <summary>
	''' Edits the raw RTF of the whole note. Spacing is written in twentieths of a point: size in
	''' points * 20 * spacing, so a 10 pt font at 1.5 gives 300.
	''' </summary>
	Private Sub ChangeSpacing(ByVal spacing As Double)
		Dim str As String
		Dim str2 As String
		Dim start As Integer
		Dim length As String
		Dim lines As Integer
		Dim lines2 As Integer
		Dim found As Boolean
		
		On Error GoTo ErrHand
		
		str = SessionNote.Rtf
		
		start = 1
		
		Do While start < Len(str)
			
			' "\sl" also matches "\slmult"; Val then reads no number from "mult..." and gives 0,
			' so those matches are skipped by the lines > 0 test.
			start = InStr(start, str, "\sl")
			
			If start > 0 Then
				
				length = Mid(str, start + 3)
				
				lines = CInt(Val(length)) ' finds the number in the first section of the buffer
				
				' ReDim line spacing
				If lines > 0 Then
					found = True
					lines2 = SessionNote.SelectionFont.SizeInPoints * 20 * spacing
					
					' Only the first occurrence of the old number in the remaining text is
					' replaced, and the string is rebuilt as the prefix up to "\sl" plus this
					' edited remainder.
					str2 = Replace(length, CStr(lines), CStr(lines2), 1, 1)
					str = Mid(str, 1, start + 2) & str2
					
				End If
				
				start = start + 2 ' +2 to avoid slayout in the RTF doc
				
			Else
				
				Exit Do
				
			End If
			
		Loop 
		
		' When no \sl was found, spacing comes from the control's base font rather than the
		' selection, and \slmult1 makes the value act as a multiple of single spacing.
		If Not found Then
			
			lines2 = SessionNote.Font.SizeInPoints * 20 * spacing
			
			' The new control words go straight after the first "\pard" found from position 2; Mid
			' up to start + 4 keeps the five characters of "\pard" itself.
			start = InStr(2, str, "\pard")
			
			str = Mid(str, 1, start + 4) & "\sl" & lines2 & "\slmult1" & Mid(str, start + 5)
			
		End If
		
		' Assigning Rtf reloads the whole document with the edited spacing.
		SessionNote.Rtf = str
		
		Exit Sub
		
ErrHand: 
		MsgBox("Error in setting line spacing...", ErrorMsgBoxStyle)
		Exit Sub
		
	End Sub
	
	Private Sub ZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomIn.Click
		' Each click adds 0.1 to the zoom, e.g. 1.0 becomes 1.1.
		SessionNote.ZoomFactor += 0.1
	End Sub
End Class
