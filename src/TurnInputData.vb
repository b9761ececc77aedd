Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class TurnInputData
	Inherits System.Windows.Forms.Form
    Dim IsInitializing As Boolean
    Dim WinHeight, WinWidth As Double
    Dim ButtonFontReg, ButtonFontBold As Font

    Private Sub TurnInputData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        strTitles = "TT#" & vbTab & "Event#" & vbTab & "Date/Time" & vbTab & vbTab & vbTab & "Turns" & vbTab & "Dir" & vbTab & "Depth" & vbTab & "cell#" & vbTab & "Unused" & vbTab & "Notes"
        strTTHeader = "TTVer1.1" 'placeholder, only to represent format version. To bin: header should hold more info

        Open_File()
        AutoSaveTimer.Interval = 30000
        AutoSave.BackColor = Color.Red
        If ElecTurningFileName <> "" Then
            Me.Text = "TurnInputData: " & ElecTurningFileName
            'if the user didn't cancel file open or creation
        Else 'the user canceled any file opening: 
            Me.Close()
            Exit Sub
        End If

        ' some variables defined to keep track of the Buttontabs and the labels 

        Dim x, y, w, h As Integer
        Const nx As Integer = 8 ' 8 tetrodes per lin
        ButtonFontReg = New Font("Arial", 9, FontStyle.Regular)
        ButtonFontBold = New Font("Arial", 9, FontStyle.Bold)

        w = ((frTabs.Size.Width - 10) / nx)
        h = 30

        If TotTetrodes <= MAXTOTTETRODES Then
            'initializes the TT tabs to TT buttons and creating labels
            For i As Integer = 0 To TotTetrodes - 1
                x = 5 + (i Mod nx) * w
                y = 20 + (i \ nx) * h
                TTBtn(i) = New Button
                TTBtn(i).BackColor = System.Drawing.SystemColors.Control
                TTBtn(i).Cursor = System.Windows.Forms.Cursors.Default
                TTBtn(i).Font = ButtonFontReg
                TTBtn(i).ForeColor = System.Drawing.SystemColors.ControlText
                TTBtn(i).Location = New System.Drawing.Point(x, y)
                TTBtn(i).RightToLeft = System.Windows.Forms.RightToLeft.No
                TTBtn(i).Size = New System.Drawing.Size(w - 1, h - 1)
                TTBtn(i).TabIndex = i
                TTBtn(i).TabStop = True
                TTBtn(i).Text = TTNames(i + 1)
                TTBtn(i).UseVisualStyleBackColor = False
                TTBtn(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                AddHandler TTBtn(i).Click, AddressOf TTBtn_Click
                frTabs.Controls.Add(TTBtn(i))
            Next
            frTabs.Size = New Size(5 + w * nx + 5, 20 + h * (1 + (TotTetrodes - 1) \ nx) + 5)
            Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, frTabs.Location.Y + frTabs.Size.Height + 3)
        End If

        WinHeight = Me.Height
        WinWidth = Me.Width
    End Sub
    Private Sub TurnInputData_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.ResizeEnd

        Dim H, W As Double
        H = Me.Height
        W = Me.Width
        Dim ThisControl As Control
        Dim ratioH, ratioW As Double 'ratio: Ratio of current form (Resized) / initial form at Screen resolution 1024x768
        ratioH = H / WinHeight
        ratioW = W / WinWidth

        If ratioH = 1 And ratioW = 1 Then Exit Sub
        Dim Fnt As System.Drawing.Font
        For Each ThisControl In Me.Controls
            ThisControl.Location = New System.Drawing.Point(ratioW * ThisControl.Location.X, ratioH * ThisControl.Location.Y)
            ThisControl.Size = New System.Drawing.Size(ratioW * ThisControl.Size.Width, ratioH * ThisControl.Size.Height)
            ThisControl.Font = New System.Drawing.Font(ThisControl.Font.OriginalFontName, CSng(ratioW * ThisControl.Font.SizeInPoints), ThisControl.Font.Style)
            If TypeOf ThisControl Is System.Windows.Forms.Panel Then
                Dim subcontrol
                For Each subcontrol In ThisControl.Controls
                    Fnt = subcontrol.font
                    subcontrol.Location = New System.Drawing.Point(subcontrol.Location.X * ratioW, subcontrol.Location.Y * ratioH)
                    subcontrol.Size = New System.Drawing.Size(subcontrol.Size.Width * ratioW, subcontrol.Size.Height * ratioH)
                    subcontrol.Font = New System.Drawing.Font(Fnt.OriginalFontName, CSng(ratioW * Fnt.SizeInPoints), Fnt.Style)
                    If TypeOf subcontrol Is System.Windows.Forms.GroupBox Then
                        Dim subsubcontrol
                        For Each subsubcontrol In subcontrol.Controls
                            subsubcontrol.Location = New System.Drawing.Point(subsubcontrol.Location.X * ratioW, subsubcontrol.Location.Y * ratioH)
                            subsubcontrol.Size = New System.Drawing.Size(subsubcontrol.Size.Width * ratioW, subsubcontrol.Size.Height * ratioH)
                        Next subsubcontrol
                    End If
                Next subcontrol
            End If
        Next ThisControl
        For i As Integer = 0 To TotTetrodes - 1
            With TTBtn(i)
                .Font = New System.Drawing.Font(.Font.OriginalFontName, CSng(ratioW * .Font.SizeInPoints), .Font.Style)
                .Size = New System.Drawing.Size(.Size.Width * ratioW, .Size.Height * ratioH)
                .Location = New System.Drawing.Point(.Location.X * ratioW, .Location.Y * ratioH)
            End With
        Next i

        WinHeight = H
        WinWidth = W
    End Sub
    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Private Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.FormClosed
        CleanExit()
    End Sub
	Private Sub CleanExit()
        If AnyChanges Then
            If Not SavedAll Or Not PrintedTodays Then
                Call Auto_Save_MainFile()
            End If
        End If
        NewTetTurningFile = False
        ElecTurningFileName = ""

        AutoSaveTimer.Enabled = False

    End Sub
    Sub Make_Backup()
        'This is a reserve file that keeps the turning history up to now. Only needs to be saved once per day
        Dim FileString As String
        Dim fnum As Short
        Dim PrintString As String
        Dim BKPFileName As String
        On Error GoTo ErrorHandler
        BKPFileName = ""
        If InStr(ElecTurningFileName, ".txt") > 0 Then
            Dim len As Short = InStr(ElecTurningFileName, ".txt")
            BKPFileName = Mid(ElecTurningFileName, 1, len) & "bkp"
        End If
        str4DBFileName = BKPFileName
        If str4DBFileName <> "" Then
            FileString = str4DBFileName
            fnum = FreeFile()
            FileOpen(fnum, FileString, OpenMode.Append)
            PrintLine(fnum, "Last known depths and orientations of the tetrodes BEFORE editing on " & Now())
            'output each goal to a comma delimited file
            PrintString = Depths_String_4DB()
            PrintLine(fnum, PrintString)
            FileClose(fnum)
        End If

        Exit Sub
ErrorHandler:
        MsgBox("Error updating Tetrode backup file: " & str4DBFileName)
    End Sub
    Function Null_Data()
        ' Resets evrything in the data array to null values
        Dim i, k, LastKnownEventNum As Short

        For i = 1 To TotTetrodes
            LastKnownEventNum = Get_LastEvent_Num(i)
            If LastKnownEventNum > 0 Then
                ' sets an impossible value in the data table to indicate NO data stored
                For k = 1 To LastKnownEventNum
                    arrData(i, k).LastTurn = 0
                    arrData(i, k).TotDepth = 0
                    arrData(i, k).Direct = vbNullString
                    arrData(i, k).TurnedToday = False
                    arrData(i, k).Notes = vbNullString
                    arrData(i, k).TheDate = #12:00:00 AM#
                    arrData(i, k).GuessNbCells = -1
                    arrData(i, k).Unused = 0
                Next k
            End If
        Next i
        Clear_New_Fields()
        Clear_Prev_Fields()
        Null_Data = True
    End Function
    Private Sub CalcDirection()
        ' Gets the latest event#/status and turns and computes the new direction and sets
        ' the txtNewDirection.Text property to the direction
        Dim curdir As String
        Dim CurQuartent, num, newdir As Single
        Dim Currow, LastKnownEventNum As Short

        Currow = Val(txtTetNum.Text)
        LastKnownEventNum = Get_LastEvent_Num(Currow)
        If LastKnownEventNum = 0 Then
            Initial_Conditions(Currow) 'Ask for the location
            Exit Sub
        End If

        curdir = arrData(Currow, LastKnownEventNum).Direct
        num = Val(txtNewTurns.Text)
        'Converts current direction into quarter turns
        If DownDir > 0 Then
            Select Case curdir
                Case "N" : CurQuartent = 0
                Case "NNE" : CurQuartent = 0.5
                Case "NE" : CurQuartent = 1
                Case "ENE" : CurQuartent = 1.5
                Case "E" : CurQuartent = 2
                Case "ESE" : CurQuartent = 2.5
                Case "SE" : CurQuartent = 3
                Case "SSE" : CurQuartent = 3.5
                Case "S" : CurQuartent = 4
                Case "SSW" : CurQuartent = 4.5
                Case "SW" : CurQuartent = 5
                Case "WSW" : CurQuartent = 5.5
                Case "W" : CurQuartent = 6
                Case "WNW" : CurQuartent = 6.5
                Case "NW" : CurQuartent = 7
                Case "NNW" : CurQuartent = 7.5
            End Select
        Else
            Select Case curdir
                Case "N" : CurQuartent = 0
                Case "NNW" : CurQuartent = 0.5
                Case "NW" : CurQuartent = 1
                Case "WNW" : CurQuartent = 1.5
                Case "W" : CurQuartent = 2
                Case "WSW" : CurQuartent = 2.5
                Case "SW" : CurQuartent = 3
                Case "SSW" : CurQuartent = 3.5
                Case "S" : CurQuartent = 4
                Case "SSE" : CurQuartent = 4.5
                Case "SE" : CurQuartent = 5
                Case "ESE" : CurQuartent = 5.5
                Case "E" : CurQuartent = 6
                Case "ENE" : CurQuartent = 6.5
                Case "NE" : CurQuartent = 7
                Case "NNE" : CurQuartent = 7.5
            End Select
        End If

        newdir = num + CurQuartent 'in quarter turns
        'Modulo a full turn
        newdir = ((((2 * newdir) Mod 16) / 2))
        If newdir < 0 Then newdir = 8 + newdir
        If DownDir > 0 Then 'down turning is cloclwise
            Select Case newdir
                Case 0 : curdir = "N"
                Case 0.5 : curdir = "NNE"
                Case 1 : curdir = "NE"
                Case 1.5 : curdir = "ENE"
                Case 2 : curdir = "E"
                Case 2.5 : curdir = "ESE"
                Case 3 : curdir = "SE"
                Case 3.5 : curdir = "SSE"
                Case 4 : curdir = "S"
                Case 4.5 : curdir = "SSW"
                Case 5 : curdir = "SW"
                Case 5.5 : curdir = "WSW"
                Case 6 : curdir = "W"
                Case 6.5 : curdir = "WNW"
                Case 7 : curdir = "NW"
                Case 7.5 : curdir = "NNW"
            End Select
        Else
            Select Case newdir
                Case 0 : curdir = "N"
                Case 0.5 : curdir = "NNW"
                Case 1 : curdir = "NW"
                Case 1.5 : curdir = "WNW"
                Case 2 : curdir = "W"
                Case 2.5 : curdir = "WSW"
                Case 3 : curdir = "SW"
                Case 3.5 : curdir = "SSW"
                Case 4 : curdir = "S"
                Case 4.5 : curdir = "SSE"
                Case 5 : curdir = "SE"
                Case 5.5 : curdir = "ESE"
                Case 6 : curdir = "E"
                Case 6.5 : curdir = "ENE"
                Case 7 : curdir = "NE"
                Case 7.5 : curdir = "NNE"
            End Select
        End If
        txtNewDirection.Text = curdir

    End Sub
    Private Sub Initial_Conditions(ByRef TTNum As Object)
        txtNewDepth.Text = 0 'Placeholder. Will be updated automatically from the directions and turns
        txtNewTurns.Text = 0

        frmInitialCond.txtTTNum.Text = TTNum
        frmInitialCond.txtInitDirect.Text = vbNullString
        frmInitialCond.Inidepth.Text = "0"
        frmInitialCond.TTName.Text = ""

        frmInitialCond.Show()
        txtNewDate.Text = Now()
    End Sub
    Private Sub Open_File()
        'M input files are the LabBook files.
        Dim FileString As String
        Dim TmpStr As String
        Dim fnum As Short
        Dim n As Integer
        Dim Status As Short
        Dim Title1 As String
        Dim Title2 As String
        Dim j As Short

        Dim NbRecords As Short = 0
        Title2 = "TT#" & vbTab & "Event#" & vbTab & vbTab & "Date/Time" & vbTab & vbTab & "Turns" & vbTab & "Dir" & vbTab & "Depth" & vbTab & "Notes" & vbCrLf
        Title1 = "TT#" & vbTab & "Event#" & vbTab & "Date/Time" & vbTab & vbTab & "Turns" & vbTab & "Dir" & vbTab & "Depth" & vbTab & "Notes" & vbCrLf
        On Error GoTo ErrorHandler
        If NewTetTurningFile Then
            'we need a new file: asks for the # of tetrodes 
            ' This can make sense only for a new file for which we need to use the defaults
            ' else the defaults are not required
            Call Null_Data()
            TmpStr = InputBox("How many electrodes will you be moving?", "Number of electrodes (default: 14)", DEFAULTNBTTrodes)
            If TmpStr <> "" Then
                TotTetrodes = TmpStr
            Else
                TotTetrodes = DEFAULTNBTTrodes
            End If

            TmpStr = InputBox("How many microns per turn?", "Microns per turn (default: 317)", DEFAULTDIST_PER_TURN)
            If TmpStr <> "" Then
                DPerTurn = TmpStr
            Else
                DPerTurn = DEFAULTDIST_PER_TURN
            End If

            TmpStr = InputBox("Which way is down (CW=1, CCW=-1)?", "Down-Turning Direction (default: Down=CW)", 1)
            If TmpStr <> "" Then
                DownDir = Math.Sign(CShort(TmpStr))
            Else
                DownDir = DEFAULTDOWNDIR
            End If

            ' The data is already cleared, so a cancelled save must not leave the previous file
            ' as the one that autosave writes.
            ElecTurningFileName = ""
            Call SaveAS_File()

            If ElecTurningFileName = "" Then
                Exit Sub
            End If

            For j = 1 To TotTetrodes
                TTNames(j) = "TT" & j
            Next j
            Call Make_Backup()
            Depths_String_4DB()
            Call Auto_Save_MainFile()
            Me.Text = "TurnInputData: " & ElecTurningFileName
            FileString = ElecTurningFileName

        Else

            'we want to read an existing file
            OpenFileDialog3.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            OpenFileDialog3.FileName = ""
            OpenFileDialog3.Title = "Select an Electrode Turning Logfile. "

            Dim DlgResult As System.Windows.Forms.DialogResult = OpenFileDialog3.ShowDialog()
            FileString = OpenFileDialog3.FileName

            If DlgResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        End If

        fnum = FreeFile()
        FileOpen(fnum, FileString, OpenMode.Input)
        Status = 0
        TmpStr = LineInput(fnum) 'get the first line
        
        If TmpStr <> "" Then 'could also be the end of file
            TmpStr = TmpStr & vbCrLf
            If InStr(TmpStr, Title1) > 0 Then
                ' first format: 14 electrode and state turning history
                MsgBox("Warning: Old format. Your file needs to be converted manually")
                ElecTurningFileName = ""
                Status = 0
                TotTetrodes = DEFAULTNBTTrodes

            ElseIf InStr(TmpStr, Title2) > 0 Then
                ' second format: Full history 
                MsgBox("Warning: Old format. Your file is being converted. A new file is created (to be renamed)...")
                Status = 1
                ElecTurningFileName = FileString & "_to_be_renamed"
                TotTetrodes = DEFAULTNBTTrodes
            ElseIf InStr(TmpStr, strTitles) > 0 Then
                ElecTurningFileName = FileString & "_to_be_renamed"
                Status = 2
            ElseIf InStr(TmpStr, "TTVer1.0") > 0 Then

                n = TmpStr.IndexOf(",")
                TmpStr = TmpStr.Substring(n + 1)

                n = TmpStr.IndexOf(",")
                If n > 0 Then
                    TotTetrodes = Val(TmpStr.Substring(0, n))
                    TmpStr = TmpStr.Substring(n + 1)
                Else
                    TotTetrodes = MAXTOTTETRODES
                End If

                n = TmpStr.IndexOf(",")
                If n > 0 Then
                    DPerTurn = Math.Abs(Val(TmpStr.Substring(0, n)))
                    DownDir = Math.Sign(Val(TmpStr.Substring(0, n)))
                    TmpStr = TmpStr.Substring(n + 1)
                Else
                    DPerTurn = DEFAULTDIST_PER_TURN
                    DownDir = DEFAULTDOWNDIR
                End If

                ElecTurningFileName = FileString
                Status = 3

                TmpStr = LineInput(fnum) 'get the second title line
                For j = 1 To TotTetrodes
                    TTNames(j) = "TT" & j
                Next j


            ElseIf InStr(TmpStr, strTTHeader) > 0 Then

                n = TmpStr.IndexOf(",")
                TmpStr = TmpStr.Substring(n + 1)

                n = TmpStr.IndexOf(",")
                If n > 0 Then
                    TotTetrodes = Val(TmpStr.Substring(0, n))
                    TmpStr = TmpStr.Substring(n + 1)
                Else
                    TotTetrodes = MAXTOTTETRODES
                End If

                n = TmpStr.IndexOf(",")
                If n > 0 Then
                    DPerTurn = Math.Abs(Val(TmpStr.Substring(0, n)))
                    DownDir = Math.Sign(Val(TmpStr.Substring(0, n)))
                    TmpStr = TmpStr.Substring(n + 1)
                Else
                    DPerTurn = DEFAULTDIST_PER_TURN
                    DownDir = DEFAULTDOWNDIR
                End If

                For j = 1 To TotTetrodes
                    n = TmpStr.IndexOf(",")
                    TTNames(j) = TmpStr.Substring(0, n).Trim
                    TmpStr = TmpStr.Substring(n + 1)
                Next j
                ElecTurningFileName = FileString
                Status = 3
                TmpStr = LineInput(fnum) 'get the second title line

            Else
                MsgBox("Electrode File Format not Recognized")
                GoTo ErrorHandler
            End If

        End If
        '=============================================
        ' Read the rest of the file
        If TotTetrodes <= MAXTOTTETRODES Then
            ReDim Preserve TTBtn(TotTetrodes)

            For j = 0 To (TotTetrodes - 1)
                ' The buttons already on the form are kept, so they show the new names.
                If IsNothing(TTBtn(j)) Then TTBtn(j) = New Button
                TTBtn(j).Text = TTNames(j + 1)
            Next j

            Reset_all() 'resets everything before loading the new array

            NbRecords = 1
            'assumes that everything from here on is data
            Do
                TmpStr = LineInput(fnum)
                TmpStr = TmpStr & vbCrLf
                Select Case Status
                    Case 0
                        'invalid format. It should never be asked to reset all to 0 in case of 14 electrodes and problems...
                        'In the past, I reset all to null to start from scratch.
                        FileClose(fnum)
                        Exit Sub
                    Case 1 'old format (15 december 1999) These where old configurations... 
                        MsgBox("Old format... Phased out")
                        FileClose(fnum)
                        Exit Sub
                        'This format has been phased out
                    Case 2 'previous Format (11 january 1999) Up to end december 1999
                        ' for old files, format loading
                        String_to_Array(TmpStr)
                    Case 3 'Central Language Data Format
                        String_to_Array(TmpStr)
                End Select

                NbRecords = NbRecords + 1
            Loop Until EOF(fnum)
        Else ' total of tetrodes is greater than 24
            MsgBox("This version of LabBook is configured for " & MAXTOTTETRODES & " electrodes only. The file has " & TotTetrodes & " electrodes")
            FileClose(fnum)
            Exit Sub
        End If
        If Status = 2 Then
            MsgBox("Old format... will be converted. You will need to rename the file")
            TotTetrodes = DEFAULTNBTTrodes
            DPerTurn = DEFAULTDIST_PER_TURN
            DownDir = DEFAULTDOWNDIR
            Call ConvertOldFormat()
            FileString = FileString & "_to_be_renamed" ' the converted data never overwrites the old file
        End If

        FileClose(fnum)
        AutoSaveTimer.Enabled = True
        ElecTurningFileName = FileString
        Call Make_Backup()
        Exit Sub

ErrorHandler:

        MsgBox("An error occured while opening the file. Line: " & NbRecords & vbCrLf & "Description: " & Err.Description)

        FileClose(fnum)
        Me.Close()

    End Sub

    Sub ConvertOldFormat()
        Dim i, j, LKEN As Short
        Dim MyDepth, LastTurn As Double 'to calculate the last turns based on the depths 
        ' Update the previous format=> convert it so the last turn is the difference between
        ' the last depth and the previous. I already made a quick VBa program that can do that
        For i = 1 To TotTetrodes
            LKEN = Get_LastEvent_Num(i)
            For j = 1 To LKEN
                MyDepth = ((arrData(i, j).TotDepth - arrData(i, j - 1).TotDepth) * 8) / DPerTurn
                LastTurn = System.Math.Round((MyDepth) * 2) / 2
                arrData(i, j).LastTurn = FormatNumber(LastTurn, 1)
            Next j
        Next i
    End Sub

	Sub Reset_all()
		Dim k As Short
        Call Null_Data()
        Dim MyFont As System.Drawing.Font
        For k = 1 To TotTetrodes 'Unmark the tetrodes
            Call Unmark_TurnedTT(k)
            MyFont = TTBtn(k - 1).Font
            TTBtn(k - 1).Font = New System.Drawing.Font(MyFont.FontFamily, MyFont.Size, System.Drawing.FontStyle.Regular, MyFont.Unit, MyFont.GdiCharSet)
        Next k
        SavedAll = False
        PrintedTodays = False
        AnyChanges = False
        strFileName = vbNullString
        ElecTurningFileName = vbNullString
        txtTetNum.Text = 1
    End Sub
	
	Public Sub SaveAS_File()
		Dim FileString As String
        SaveFileDialog3.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        SaveFileDialog3.FileName = ""
        SaveFileDialog3.Title = "Save Electrode Turning Logfile as: "

        Dim DlgResult As System.Windows.Forms.DialogResult = SaveFileDialog3.ShowDialog()
        FileString = SaveFileDialog3.FileName

        If DlgResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

		ElecTurningFileName = FileString
		
		Call Auto_Save_MainFile()
	End Sub
    Sub Auto_Save_MainFile()
        Dim FileString As String
        Dim fnum As Short
        Dim PrintString As String
        Dim TTNum As Short
        Dim i, j, LastKnownEventNum As Short
        On Error GoTo ErrorHandler
        TTNum = 0
        If ElecTurningFileName <> vbNullString Then
            FileString = ElecTurningFileName
            fnum = FreeFile()
            FileOpen(fnum, FileString, OpenMode.Output)
            PrintString = strTTHeader & " , " & TotTetrodes & " , " & (DownDir * DPerTurn) & " , "
            For i = 1 To TotTetrodes
                PrintString = PrintString & TTNames(i) & " , "
            Next i
            PrintString = PrintString & ElecTurningFileName & " , HEADER LINE: Do not edit."
            PrintLine(fnum, PrintString)
            PrintLine(fnum, strTitles)
            'output each goal to a comma delimited file
            For TTNum = 1 To TotTetrodes
                LastKnownEventNum = Get_LastEvent_Num(TTNum)
                If LastKnownEventNum > 0 Then
                    For j = 1 To LastKnownEventNum
                        PrintString = Event_Record_to_String(TTNum, j)
                        PrintLine(fnum, PrintString)
                    Next j
                Else
                    PrintString = TTNum & vbTab & LastKnownEventNum
                    PrintLine(fnum, PrintString)
                End If
            Next TTNum
            FileClose(fnum)
            SavedAll = True
        Else
            GoTo ErrorHandler 'no file to save to
        End If
        If ElecTurningFileName <> vbNullString Then
            FileString = UserPath & "\tmp_electrodes_positions.txt"
            FileOpen(fnum, FileString, OpenMode.Output)
            PrintString = strTTHeader & " , " & TotTetrodes & " , " & (DownDir * DPerTurn) & " , "
            For i = 1 To TotTetrodes
                PrintString = PrintString & TTNames(i) & " , "
            Next i
            PrintString = PrintString & ElecTurningFileName & " , HEADER LINE: Do not edit."
            PrintLine(fnum, PrintString)
            PrintLine(fnum, strTitles)
            'output each goal to a comma delimited file
            For TTNum = 1 To TotTetrodes
                LastKnownEventNum = Get_LastEvent_Num(TTNum)
                If LastKnownEventNum > 0 Then
                    For j = 1 To LastKnownEventNum
                        PrintString = Event_Record_to_String(TTNum, j)
                        PrintLine(fnum, PrintString)
                    Next j
                Else
                    PrintString = TTNum & vbTab & LastKnownEventNum
                    PrintLine(fnum, PrintString)
                End If
            Next TTNum
            FileClose(fnum)
        End If

        If AutoSave.BackColor = Color.Red Then
            AutoSave.BackColor = Color.White
        Else
            AutoSave.BackColor = Color.Red
        End If
        Exit Sub
ErrorHandler:

        MsgBox("An error occured while Autosaving the electrode file around TT #" & TTNum & vbCrLf & "Description: " & Err.Description)
        FileClose(fnum)
        Me.Close()
    End Sub
    Private Sub SaveSummaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSummaryToolStripMenuItem.Click
        TetHist.summary_Click(sender, e)
    End Sub
    Function Show_Data(ByRef TTNum As Object, ByRef j As Object) As Short

        txtPrevDepth.Text = arrData(TTNum, j).TotDepth
        txtPrevDirection.Text = arrData(TTNum, j).Direct
        txtPrevTurns.Text = arrData(TTNum, j).LastTurn
        txtPrevDate.Text = arrData(TTNum, j).TheDate
        txtPrevNotes.Text = arrData(TTNum, j).Notes
        txtPrevQuality.Text = AssessQuality((arrData(TTNum, j).GuessNbCells))
        Show_Data = j
    End Function
	
	Private Sub Store_New_Event(ByRef TTNum As Short)
        ' Adds a new record after the last known event.
        Dim NewEventNum As Short
        Dim LastKnownEventNum As Short
        Dim text1 As String
        LastKnownEventNum = Get_LastEvent_Num(TTNum)
        NewEventNum = LastKnownEventNum + 1

        arrData(TTNum, NewEventNum).TotDepth = arrData(TTNum, NewEventNum - 1).TotDepth + Val(txtNewDepth.Text)
        arrData(TTNum, NewEventNum).Direct = txtNewDirection.Text
        text1 = txtNewNotes.Text
        text1 = Replace(text1, vbCrLf, " | ")
        arrData(TTNum, NewEventNum).Notes = text1
        arrData(TTNum, NewEventNum).TheDate = CDate(txtNewDate.Text)
        arrData(TTNum, NewEventNum).TurnedToday = True
        arrData(TTNum, NewEventNum).LastTurn = Val(txtNewTurns.Text)
        arrData(TTNum, NewEventNum).GuessNbCells = Quality
        arrData(TTNum, NewEventNum).Unused = 0


    End Sub
	Private Sub Clear_New_Fields()

        txtNewDepth.Text = vbNullString
        txtNewDirection.Text = vbNullString
        txtNewTurns.Text = ""
        txtNewDate.Text = vbNullString
        txtNewNotes.Text = vbNullString
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton7.Checked = False
        RadioButton5.Checked = False
        RadioButton6.Checked = True 'I guess that we should set it as default to "not sure"
        Quality = -1
		
	End Sub
	Private Sub Clear_Prev_Fields()
		
        txtPrevDepth.Text = vbNullString
        txtPrevDirection.Text = vbNullString
        txtPrevTurns.Text = vbNullString
        txtPrevDate.Text = vbNullString
        txtPrevNotes.Text = vbNullString
        txtPrevQuality.Text = "--"
		
	End Sub
	Public Sub Mark_TurnedTT(ByRef TTNum As Object) 'for the TurnUpdate program mainly
        Dim MyLabel As String
        With TTBtn(TTNum - 1)
            MyLabel = .Text
            If InStr(MyLabel, "*") = 0 Then
                .Text = MyLabel & "*"
            End If
        End With
    End Sub
	Public Sub Unmark_TurnedTT(ByRef TTNum As Object)
        Dim MyLabel As String
        With TTBtn(TTNum - 1)
            MyLabel = .Text
            If InStr(MyLabel, "*") > 0 Then
                Dim len As Short = InStr(MyLabel, "*")
                MyLabel = Microsoft.VisualBasic.Left(MyLabel, len - 1)
                .Text = MyLabel
            End If
        End With
    End Sub
	
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        'Decrements number of turns by one 1/2 turn
        txtNewTurns.Text = Val(txtNewTurns.Text) - 0.5
    End Sub
    Private Sub cmdDn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDn.Click
        txtNewTurns.Text = Val(txtNewTurns.Text) + 0.5
    End Sub
    Sub cmdStoreEvent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStoreEvent.Click

        Dim TTCurrent As Short
        Dim LastEventNum As Short

        ' If no turns were entered... Display a warning message
        If txtNewTurns.Text = vbNullString Then
            MsgBox("Warning: There is no datum to store (empty form)", WarningMsgBoxStyle)
            Exit Sub

        End If

        TTCurrent = Val(txtTetNum.Text)
        ' Store the new event
        Call Store_New_Event((TTCurrent))
        SavedAll = False
        PrintedTodays = False
        AnyChanges = True


        ' Marks the electrode as turned
        Call Mark_TurnedTT(TTCurrent)

        LastEventNum = Show_Data(TTCurrent, Get_LastEvent_Num(TTCurrent)) 'show data = 1 record
        Clear_New_Fields()
        'Update the display of the turning history 
        Call Auto_Save_MainFile()
        If TetHist.Visible Then
            If TetHist.AllTetrodes Then
                Call TetHist.DrawAll_Click(eventSender, eventArgs)
            ElseIf TetHist.SingleTetrode Then
                Call TetHist.draw_One(0)
            End If
        End If
    End Sub

    Private Sub TetHistCmd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TetHistCmd.Click
        On Error GoTo noHist
        TetHist.Show()
        Exit Sub
noHist:
        MsgBox("History not initialized")
    End Sub
    Private Sub AutoSaveTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AutoSaveTimer.Tick
        Call Auto_Save_MainFile()
    End Sub
	Private Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Click
		NewTetTurningFile = True
		Call Open_File()
		
	End Sub
    Private Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        Call Auto_Save_MainFile()
        NewTetTurningFile = False
        Call Open_File()

    End Sub
	Private Sub mnuFileSaveAS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAS.Click
		
		Call SaveAS_File()
        Call Make_Backup()
        Me.Text = "TurnInputData: " & ElecTurningFileName
	End Sub
    Private Sub TTBtn_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
        Dim i, LastKnownEventNum, TTNum As Short
        TTNum = eventSender.TabIndex
        txtTetNum.Text = TTNum + 1
        'Unselect all tabs
        For i = 0 To TotTetrodes - 1
            TTBtn(i).Font = ButtonFontReg
            TTBtn(i).BackColor = System.Drawing.Color.LightGray
        Next i
        'Highlights the current tab
        TTBtn(TTNum).Font = ButtonFontBold
        TTBtn(TTNum).BackColor = System.Drawing.Color.Yellow

        LastKnownEventNum = Get_LastEvent_Num(TTNum + 1)
        If LastKnownEventNum = 0 Then
            'If this is the first turn ask for the location. 
            'The direction will be assigned then, and the First turn will be set up as baseline
            'If the electrodes' positions are varying the baseline should be turned to 0 at that day
            ' Smarter: I assume reset to 0 if the baseline is questionnable. It will give a messy panel for that tetrode (lower panel),
            ' but will give a more precise view of the current lomation.
            Initial_Conditions(TTNum + 1)
        End If
    End Sub
    Private Sub txtNewDirection_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNewDirection.Leave
        txtNewDirection.Text = VB.UCase(txtNewDirection.Text)
    End Sub

    Private Sub txtNewTurns_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNewTurns.TextChanged
        If IsInitializing Then Exit Sub
        Dim TTNum As Short
        Dim value As Single

        TTNum = Val(txtTetNum.Text)

        value = 0
        If txtNewTurns.Text <> vbNullString Then value = Val(txtNewTurns.Text)

        'For the depth: Updated automatically
        txtNewDepth.Text = DPerTurn * value / 8
        'And the direction: updated automatically.
        'For the direction, update only the consequence of the last event
        'but do not accumulate successive updates
        CalcDirection()

        txtNewDate.Text = Now()

    End Sub
	Private Sub txtPrevDirection_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPrevDirection.Leave
        txtPrevDirection.Text = VB.UCase(txtPrevDirection.Text)
    End Sub
    Private Sub txtTetNum_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTetNum.TextChanged
        ' whenever a new electrode's tab is clicked:
        ' 1) Read the event#/status for the electrode
        ' 2) Clear the previous fields
        ' 3) Get the previous data from the file and show it in the proper textboxes
        ' 4) Turn the numeric quality variable to the descriptive language one
        If IsInitializing Then Exit Sub
        Clear_Prev_Fields()
        Clear_New_Fields()
        Dim LastKnownEventNum, TTNum As Short

        TTNum = Val(txtTetNum.Text)
        LastKnownEventNum = Get_LastEvent_Num(TTNum)
        If LastKnownEventNum > 0 Then
            LastKnownEventNum = Show_Data(TTNum, LastKnownEventNum)
        End If
    End Sub

    Function AssessQuality(ByVal Q As Single) As String
        Select Case Q
            Case Is >= 5
                AssessQuality = "Lots of good cells"
            Case Is >= 4
                AssessQuality = "Many cells"
            Case Is >= 3
                AssessQuality = "Some cells"
            Case Is >= 2
                AssessQuality = "Background cells"
            Case Is >= 1
                AssessQuality = "Distant cells"
            Case Is >= 0
                AssessQuality = "Quiet (no cells)"
            Case Is = -1
                AssessQuality = "Not Sure"
            Case Else
                AssessQuality = "--"
        End Select

    End Function

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Quality = 5
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Quality = 4
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Quality = 3
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Quality = 2
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Quality = 1
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Quality = 0
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Quality = -1
    End Sub
    
End Class
