''' <summary>
''' Every line this module writes ends in CRLF, and String_to_Array relies on that to find where
''' each record ends.
''' </summary>
Module ArrayAsText
    'this code should both read and write text files
    'It converts String to Array or Array to String

    'in all cases, each line of the String is followed by a Carriage Return and Line Feed
    'this is the standard returned by textbox.text



    Public Function Array_to_String(ByRef arrCoor) 'Array_to_TextBox

        'the array is formatted to a string - the string is returned to the caller


        Dim i As Short
        Dim tt As Short
        Dim MSCount As Short
        Dim Ex As String = ""

        For tt = 1 To DataMngmnt.TotTetrodes
            MSCount = Get_LastEvent_Num(tt)

            If MSCount > 0 Then
                For i = 1 To MSCount

                    ' Only events flagged True in arrCoor are written, so a tetrode with events
                    ' but none flagged adds no line.
                    If arrCoor(tt, i) = True Then
                        Ex = Ex & BuildString(tt, i)
                        Ex = Ex & vbCrLf
                    End If
                Next i
                '
            Else 'is no MS
                ' A tetrode with no events still gets its number and 0, which String_to_Array
                ' reads as TT and Ev only.
                Ex = Ex & tt & vbTab & MSCount & vbCrLf
            End If
            '

        Next tt

        Return Ex 'this is returned to a text box

    End Function

    Public Function BuildString(ByRef TTNum As Short, ByRef EventNum As Short)
        Dim ex As String = ""
        ' The asterisk marks a turn made today. Remove_Asterix strips it on reading, so this flag
        ' does not come back from text.
        If arrData(TTNum, EventNum).TurnedToday Then
            ex = ex & TTNum & "*"
        Else
            ex = ex & TTNum
        End If

        ' The field order must match the Case numbers in String_to_Array: tetrode, event, date,
        ' turns, direction, depth, cells, unused, notes.
        ex = ex & vbTab & EventNum & vbTab & arrData(TTNum, EventNum).TheDate & "     "
        ex = ex & vbTab & arrData(TTNum, EventNum).LastTurn & vbTab & arrData(TTNum, EventNum).Direct
        ex = ex & vbTab & arrData(TTNum, EventNum).TotDepth
        ex = ex & vbTab & arrData(TTNum, EventNum).GuessNbCells & vbTab & arrData(TTNum, EventNum).Unused

        ' Notes must hold no tab or line break, since the reader would split them into extra
        ' fields.
        If Not IsNothing(arrData(TTNum, EventNum).Notes) Then ex = ex & vbTab & arrData(TTNum, EventNum).Notes
        Return ex
    End Function

    Public Function String_to_Array(ByRef strString As String) 'TextBox_to_Array
        'gets a string from the textbox.text and writes to array
        Dim j, SaveFromPos, CurFromPos, CRPos As Short
        Dim TT As Short
        Dim Ev As Short
        Dim Value As String
        Dim newString As String
        Dim Marker As String = Microsoft.VisualBasic.Constants.vbCrLf
        Dim CountTimesRead As Short

        ' Every asterisk is dropped before parsing, including any inside notes.
        newString = Remove_Asterix(strString)
        '
        If Len(newString) > 2 Then


            CountTimesRead = 1
            Do

                SaveFromPos = Len(newString)
                CurFromPos = InStr(newString, vbTab)
                CRPos = InStr(newString, vbCr)

                ' A field ends at the earlier of the next tab and the next CR, so a line's last
                ' field ends at its CR.
                If CurFromPos < CRPos And CurFromPos <> 0 Then
                    j = CurFromPos
                Else
                    j = CRPos
                End If


                Value = Left(newString, j - 1)

                Select Case CountTimesRead
                    Case 1
                        TT = CShort(Value)
                    Case 2
                        Ev = CShort(Value)
                    Case 3
                        arrData(TT, Ev).TheDate = CDate(Value)
                    Case 4
                        arrData(TT, Ev).LastTurn = CSng(Value)
                    Case 5
                        arrData(TT, Ev).Direct = Value
                    Case 6
                        arrData(TT, Ev).TotDepth = CShort(Value)
                    Case 7
                        arrData(TT, Ev).GuessNbCells = CSng(Value)
                    Case 8
                        arrData(TT, Ev).Unused = CShort(Value)
                    Case 9
                        arrData(TT, Ev).Notes = Value
                End Select

                ' At a CR the field count restarts and j moves to the LF, so the whole CRLF is
                ' cut. For example, "3", tab, "0", CRLF sets TT = 3 and Ev = 0, then j goes from 4
                ' to 5 and nothing is left.
                If j = CRPos Then
                    CountTimesRead = 0
                    j = InStr(newString, vbLf)
                End If


                '
                newString = Right(newString, SaveFromPos - j)
                CountTimesRead = CountTimesRead + 1


            Loop Until SaveFromPos - j <= 0 Or newString = Marker

            Return True 'there's a valid string to write to array
        Else
            Return True
        End If
        '
    End Function
    Public Function Remove_Asterix(ByRef strString As String)

        Dim Sstring1 As String

        Dim Sstring As String = strString
        '
        Do
            Dim Sstring2 As String
            Dim CurFromPos As Short
            Dim SaveFromPos As Short
            SaveFromPos = Len(Sstring)
            CurFromPos = InStr(Sstring, "*")
            'if there are no asterix, just return the sstring
            If CurFromPos > 0 Then
                Sstring1 = Left(Sstring, CurFromPos - 1)
                Sstring2 = Right(Sstring, SaveFromPos - CurFromPos)
                Sstring = Sstring1 & Sstring2
            End If

        Loop Until InStr(Sstring, "*") = 0

        Return Sstring


    End Function

    Public Function Todays_Horiz_String()
        'this function reports on the current turns and depths in a long format
        Dim TTString As String = "TT#" & vbTab & vbTab
        Dim LastTurnString As String = "Init Turns (/8ths)"
        Dim FinTurnString As String = "Fin Turns (/8ths)"
        Dim InitDirString As String = "Init Dir" & vbTab & vbTab
        Dim FinDirString As String = "Fin Dir" & vbTab & vbTab
        Dim FinalDepthString As String = "Fin Depth (microns)"

        Dim CurrentInit As Short
        Dim CurTT As Short
        Dim LastEvent As Short
        'note that the first event # to look at is ALWAYS #1
        For CurTT = 1 To DataMngmnt.TotTetrodes
            ' Init columns use the last event not turned today and Fin columns use the last event,
            ' so both show the same event when nothing was turned today.
            CurrentInit = Current_Init(CurTT)
            LastEvent = Get_LastEvent_Num(CurTT)

            If LastEvent > 0 Then
                If arrData(CurTT, LastEvent).TurnedToday Then
                    TTString = TTString & vbTab & "    " & CurTT & "*"
                Else
                    TTString = TTString & vbTab & "    " & CurTT
                End If
                LastTurnString = LastTurnString & vbTab & arrData(CurTT, CurrentInit).LastTurn
                FinTurnString = FinTurnString & vbTab & arrData(CurTT, LastEvent).LastTurn
                InitDirString = InitDirString & vbTab & arrData(CurTT, CurrentInit).Direct
                FinDirString = FinDirString & vbTab & arrData(CurTT, LastEvent).Direct
                FinalDepthString = FinalDepthString & vbTab & arrData(CurTT, LastEvent).TotDepth
            Else 'is no MS
                TTString = TTString & vbTab & "    " & CurTT
                LastTurnString = LastTurnString & vbTab & "0"
                FinTurnString = FinTurnString & vbTab & "0"
                InitDirString = InitDirString & vbTab & " "
                FinDirString = FinDirString & vbTab & " "
                FinalDepthString = FinalDepthString & vbTab & "0"
            End If
            '
        Next CurTT


        'GET FILENAME
        Dim mFileName As String = DataMngmnt.ElecTurningFileName
        If IsNothing(mFileName) Then mFileName = "Temp File:  Not yet named" & vbTab & Today

        '
        mFileName = mFileName & vbNewLine & vbNewLine
        mFileName = mFileName & TTString & vbNewLine
        mFileName = mFileName & LastTurnString & vbNewLine & InitDirString & vbNewLine & vbNewLine
        mFileName = mFileName & FinTurnString & vbNewLine & FinDirString & vbNewLine
        mFileName = mFileName & FinalDepthString
        Return mFileName
    End Function

    Public Function Event_Record_to_String(ByRef TTNum As Short, ByRef EventNum As Short)
        'returns a string for one event record
        Dim Snew As String = ""


        Dim ExistEvD As Short = Get_LastEvent_Num(TTNum)

        ' EventNum must lie between 1 and the tetrode's event count. An empty string comes back
        ' when the tetrode has no events.
        If ExistEvD > 0 Then Snew = BuildString(TTNum, EventNum)
        Return Snew


    End Function

    Public Function Depths_String_4DB()
        'the string includes the SubChamber and Tetrode numbers as well as depth and direction fields


        Dim tt As Short
        Dim MSCount As Short
        Dim Ex As String = ""
        Dim ExD As Short

        For tt = 1 To DataMngmnt.TotTetrodes
            MSCount = Get_LastEvent_Num(tt)
            '
            If MSCount > 0 Then
                ExD = MSCount
                '

                Ex = Ex & TTNames(tt) & "," & arrData(tt, ExD).TotDepth & "," & arrData(tt, ExD).Direct
                Ex = Ex & vbCrLf
            Else 'is no MS
                ' A tetrode without events gets its plain number instead of its TTNames entry, and
                ' only two fields with no direction.
                Ex = Ex & tt & ",0" & vbCrLf
            End If
        Next
        Return Ex
    End Function

    Public Function Get_LastEvent_Num(ByRef TTNum) As Short
        'this function reports on the total evevents that have been observed or reports 0 if
        'no events have been recorded yet
        Dim i As Short = 1 ' IT IS ALWAYS at least a '1'. the loop stops at first =nothing list.
        ' Events are counted up to the first index whose Direct is Nothing, so a gap hides later
        ' events, and arrData must reach index 500. For example, Direct set for 1 to 3 gives 3,
        ' and an empty entry 1 gives 0.
        Do Until IsNothing(arrData(TTNum, i).Direct) Or i = MAX_NBEVENTS
            i += 1
        Loop
        If IsNothing(arrData(TTNum, i).Direct) Then Return i - 1 Else Return i
    End Function

    Public Function Current_Init(ByRef TTNum As Short)
        'this function reports on the current initiation step for one given TT
        Dim EvNum As Short
        EvNum = Get_LastEvent_Num(TTNum)
        If EvNum > 1 Then
            ' This walks back over the run of today's turns to the event before it, stopping at 1.
            ' For example, with 5 events where 4 and 5 were turned today, it returns 3.
            If arrData(TTNum, EvNum).TurnedToday Then
                Do
                    EvNum -= 1
                Loop Until EvNum < 2 Or Not arrData(TTNum, EvNum).TurnedToday
            End If
        End If

        Return EvNum

    End Function


End Module
