Public Class BBoxInteractionWindow
    Dim ButtonFontReg As Font
    Dim TextBoxFontReg As Font
    Dim BBoxIniFile As String

    Private Sub BBoxInteractionWindow_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Initialize the display
        ' Set the poll interval
        PollInterval.Text = CStr(RecordingSession.ExtDevicePollTimer.Interval) & " ms"
        PollInterval.BackColor = Color.LightSalmon
        ' Settings for the ButtonBox buttons
        ButtonFontReg = New Font("Arial", 11, Drawing.FontStyle.Regular)
        Dim X, Y, BtnWidth, BtnHeight As Integer
        Dim BtnMaxCol As Integer = 2  ' this is to be hardcoded
        Dim BtnMaxRow As Integer = 2
        ' The "/" gives a Double, which is rounded when stored as an Integer. For example, a
        ' display 220 wide gives (220-20)/2 = 100 per column, and 2 pixels of that are kept as a
        ' gap.
        BtnWidth = (ButtonBoxDisplay.Size.Width - 20) / BtnMaxCol
        BtnHeight = (ButtonBoxDisplay.Size.Height - 30) / BtnMaxRow
        ' All BBox Buttons
        For I As Integer = 0 To 3
            ' BBoxBtnIndx gives a 1-based grid slot. Slot 3 gives column (3-1) Mod 2 = 0 and row
            ' (3-1) \ 2 = 1, so the button goes at X = 10 and Y = 20 + BtnHeight.
            X = 10 + ((BBoxBtnIndx(I) - 1) Mod BtnMaxCol) * BtnWidth
            Y = 20 + ((BBoxBtnIndx(I) - 1) \ BtnMaxCol) * BtnHeight
            BBoxBtn(I) = New Button() With {
                .BackColor = Color.LightGray,
                .Cursor = Cursors.Default,
                .Font = ButtonFontReg,
                .ForeColor = SystemColors.ControlText,
                .Location = New Point(X, Y),
                .RightToLeft = RightToLeft.No,
                .Size = New Size(BtnWidth - 2, BtnHeight - 2),
                .TabIndex = I,
                .TabStop = True,
                .Text = "Button" & CStr(I + 1),
                .UseVisualStyleBackColor = False,
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter}
            ' All four buttons share one handler, which finds the clicked button by its position
            ' in BBoxBtn.
            AddHandler BBoxBtn(I).Click, AddressOf BBoxButton_Click
            ButtonBoxDisplay.Controls.Add(BBoxBtn(I))
        Next I
        ' Setting up the textboxes
        TextBoxFontReg = New Font("Arial", 11, Drawing.FontStyle.Regular)
        Dim Tbx_XPos, TbxWidth, TbxHeight, TbxSep, Tbx_YPos As Integer
        ' The text boxes start 10 pixels to the right of the button display and stretch to 30
        ' pixels short of the form's right edge.
        Tbx_XPos = ButtonBoxDisplay.Location.X + ButtonBoxDisplay.Size.Width + 10
        TbxWidth = Width - Tbx_XPos - 30
        TbxHeight = 20
        ' The space below the display's top plus 20 is split into four rows. For example, Height
        ' 300 and a display at Y 40 give (300-20-60)/4 = 55 pixels per row.
        TbxSep = (Height - 20 - (ButtonBoxDisplay.Location.Y + 20)) / 4
        For I As Integer = 0 To 3
            Tbx_YPos = ButtonBoxDisplay.Location.Y + 20 + I * TbxSep
            BBoxBtnEvents(I) = New TextBox() With {
                .Location = New Point(Tbx_XPos, Tbx_YPos),
                    .BackColor = Color.White,
                    .Size = New Size(TbxWidth, TbxHeight),
                    .Font = TextBoxFontReg}
            ' Each label sits 20 pixels above its text box.
            BtnLabels(I) = New Label() With {.Location = New Point(Tbx_XPos, Tbx_YPos - 20), .Text = "Button" & CStr(I + 1)}
            Controls.Add(BBoxBtnEvents(I))
            Controls.Add(BtnLabels(I))
        Next I
        'Read and implement the Ini file
        BBoxIniFile = GetFileLocation("BBoxInteraction.ini", True)
        ' The ini file is read after the controls exist, because it writes into BBoxBtn and
        ' BBoxBtnEvents.
        ReadIniFile(BBoxIniFile)
    End Sub

    Private Sub BBoxButton_Click(sender As Object, e As EventArgs)
        ' A click stands for a press of that button on the box: its event text goes into the notes.
        Dim I As Integer = Array.IndexOf(BBoxBtn, sender)
        RecordingSession.AppendBBoxMessage(" ->BtnBox: ", BBoxBtnEvents(I).Text)
    End Sub

    Private Sub LoadIniFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadIniFileToolStripMenuItem.Click
        BBoxIniFile = GetFileLocation("BBoxInteraction.ini", True)
        ReadIniFile(BBoxIniFile)
    End Sub

    Private Sub ReadIniFile(Filename As String)
        ' Any runtime error jumps to L2. This covers a missing field on a line or a number CInt
        ' can't convert. Settings already applied from earlier lines stay in place.
        On Error GoTo L2
        Dim BtnNum, PollInt As Integer
        Dim BtnDescript, BtnLabel As String
        Dim NotRecognized As String = String.Empty
        If My.Computer.FileSystem.FileExists(Filename) Then
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Filename)
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                ' Lines starting with # are skipped.
                MyReader.CommentTokens = {"#"}
                Dim CommandLine As String() = MyReader.ReadFields()
                ' The first record must be exactly this version tag; otherwise the whole file is
                ' ignored.
                If CommandLine(0) = "BBoxIni 1.0" Then
                    While Not MyReader.EndOfData
                        CommandLine = MyReader.ReadFields()
                        ' Case, spaces and apostrophes are removed, so "Poll Interval" and
                        ' "pollinterval" both match.
                        Dim DirectiveType As String = LCase(CommandLine(0)).Replace(" ", "").Replace("'", "")
                        Select Case DirectiveType
                            Case "button"
                                ' A button line is read as number, event text, caption. The number
                                ' is 1-based and is converted to an array index below.
                                BtnNum = CInt(CommandLine(1))
                                BtnDescript = CommandLine(2)
                                BtnLabel = CommandLine(3)
                                If BtnNum >= 1 And BtnNum <= NBBOXBUTTONS Then
                                    BBoxBtnEvents(BtnNum - 1).Text = BtnDescript
                                    BBoxBtn(BtnNum - 1).Text = BtnLabel
                                Else
                                    MsgBox("Button: " & CStr(BtnNum) & " not recognized... Skipping", WarningMsgBoxStyle)
                                End If
                            Case "pollinterval"
                                PollInt = CInt(CommandLine(1))
                                ' Values below 200 are rejected, and the interval already in place
                                ' is kept.
                                If PollInt >= 200 Then
                                    RecordingSession.ExtDevicePollTimer.Interval = PollInt
                                    PollInterval.Text = CStr(PollInt) & " ms"
                                Else
                                    MsgBox("Poll Interval: " & CStr(PollInt) & " should be greater or equal to 200 ms... Ignoring", WarningMsgBoxStyle)
                                End If
                            Case Else
                                ' Unknown directives are collected here and reported together in
                                ' one message after the loop.
                                NotRecognized &= "  -  " & CommandLine(0)
                        End Select
                    End While
                    If NotRecognized <> String.Empty Then
                        MsgBox("ButtonBoxInteraction: The following Ini file directive(s) were not recognized: " & NotRecognized, WarningMsgBoxStyle)
                    End If
                    ' Document Ini file.
                    IniFileName.Text = "Ini File: ..." & StripFileName(Filename, 3)
                    ' The label shows a shortened path, and the tooltip shows the full one.
                    BboxToolTip.SetToolTip(IniFileName, Filename)
                Else
                    MsgBox("Incorrect version of the ButtonBox Ini file: Ignored", WarningMsgBoxStyle)
                End If
            End Using
        Else
            MsgBox("The BubbonBox Ini file " & Filename & " could not be found. Using default settings", WarningMsgBoxStyle)
        End If
        ' This keeps a successful run from falling through into the error handler.
        Exit Sub
L2:
        MsgBox("An Error occured while processing the Button Box Initialization file. Using default settings." & Environment.NewLine & Err.Description, ErrorMsgBoxStyle)
    End Sub
End Class
