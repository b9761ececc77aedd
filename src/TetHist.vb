''' <summary>
''' The electrode turning history: the depth of each turning event in arrData, event after event,
''' for all tetrodes or for one, and the daily summary saved to a file.
''' </summary>
Public Class TetHist
    Public AllTetrodes As Boolean
    Public SingleTetrode As Boolean
    ''' <summary>
    ''' One colour per tetrode, chosen by (tt - 1) Mod 8, so tetrode 9 starts again with blue.
    ''' </summary>
    Private ReadOnly TTColors() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Brown, Color.Teal, Color.Magenta}

    Private Sub TetHist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the first drawing, because a NumericUpDown throws when Value goes above
        ' Maximum, so draw_One can only select tetrodes 1 to TotTetrodes.
        TetrodeNb.Maximum = TotTetrodes
        DrawAll_Click(sender, e)
    End Sub

    Public Sub DrawAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawAll.Click
        ' Each draw entry point sets these public flags as an opposite pair, telling which view
        ' was drawn last.
        AllTetrodes = True
        SingleTetrode = False
        DrawHistory(0)
    End Sub

    Private Sub DrawOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawOne.Click
        draw_One(CShort(TetrodeNb.Value))
    End Sub

    ''' <summary>
    ''' Draws tetrode n alone; 0 redraws the tetrode chosen in the window.
    ''' </summary>
    Public Sub draw_One(ByVal n As Short)
        ' A zero or negative n keeps the tetrode already in the box.
        If n > 0 Then TetrodeNb.Value = n
        AllTetrodes = False
        SingleTetrode = True
        DrawHistory(CShort(TetrodeNb.Value))
    End Sub

    ''' <summary>
    ''' Puts a node in NoteNodes for each event shown (event number across, depth downwards), joins
    ''' the nodes of each tetrode, and lists the events shown with Array_to_String.
    ''' </summary>
    Private Sub DrawHistory(ByVal OnlyTT As Short)
        ' Shown(tt, i) marks each event to draw, with indices starting at 1. Each tetrode's last
        ' event number must stay within MAX_NBEVENTS.
        Dim Shown(MAXTOTTETRODES, MAX_NBEVENTS) As Boolean
        ' Both start at 1 so the scales below never divide by zero. With no events, the depth axis
        ' reads 1 µm.
        Dim MaxEvents As Short = 1
        Dim MaxDepth As Single = 1
        For tt As Short = 1 To TotTetrodes
            If OnlyTT = 0 Or tt = OnlyTT Then
                For i As Short = 1 To Get_LastEvent_Num(tt)
                    Shown(tt, i) = True
                    MaxEvents = Math.Max(MaxEvents, i)
                    MaxDepth = Math.Max(MaxDepth, arrData(tt, i).TotDepth)
                Next
            End If
        Next

        Dim bmp As New Bitmap(Plot.Width, Plot.Height)
        Dim Left As Single = 50, Top As Single = 15
        ' The margins leave room for the depth labels on the left and the event caption below.
        Dim W As Single = Plot.Width - Left - 30, H As Single = Plot.Height - Top - 30
        ' Reset so that NoteNodes holds only the nodes of this drawing.
        NbNoteNodes = 0
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.DrawRectangle(Pens.Gray, Left, Top, W, H)
            g.DrawString("0", Font, Brushes.Black, 5, Top)
            g.DrawString(CStr(MaxDepth) & " µm", Font, Brushes.Black, 0, Top + H - 10)
            g.DrawString("Event #", Font, Brushes.Black, Left + W / 2, Top + H + 8)
            For tt As Short = 1 To TotTetrodes
                Dim Previous As PointF = Nothing
                Dim Col As Color = TTColors((tt - 1) Mod TTColors.Length)
                For i As Short = 1 To MaxEvents
                    ' Once NbNoteNodes passes MAX_NBEVENTS, no further nodes are stored or drawn.
                    If Not Shown(tt, i) Or NbNoteNodes > MAX_NBEVENTS Then Continue For
                    ' Events are spaced by W / (MaxEvents + 1), so with MaxEvents 3 they sit at
                    ' 1/4, 2/4 and 3/4 of the width. Depth runs downward: with H 200 and MaxDepth
                    ' 400, depth 100 gives y = Top + 50.
                    Dim Node As New Coordinates With {.x = Left + W * i / (MaxEvents + 1), .y = Top + H * arrData(tt, i).TotDepth / MaxDepth,
                        .diam = 6, .EventIndex = i, .TetrodeIndex = tt}
                    NoteNodes(NbNoteNodes) = Node
                    NbNoteNodes += 1
                    Using P As New Pen(Col, 2)
                        ' Previous is reset for each tetrode, and Shown has no gaps from event 1,
                        ' so from event 2 on it holds the node of event i - 1.
                        If i > 1 Then g.DrawLine(P, Previous.X, Previous.Y, Node.x, Node.y)
                    End Using
                    Using B As New SolidBrush(Col)
                        g.FillEllipse(B, Node.x - Node.diam / 2, Node.y - Node.diam / 2, Node.diam, Node.diam)
                        ' Labels the tetrode beside its last event.
                        If i = Get_LastEvent_Num(tt) Then g.DrawString("TT" & tt, Font, B, Node.x + 4, Node.y - 6)
                    End Using
                    Previous = New PointF(Node.x, Node.y)
                Next
            Next
        End Using
        If Plot.Image IsNot Nothing Then Plot.Image.Dispose()
        Plot.Image = bmp
        EventsText.Text = Array_to_String(Shown)
    End Sub

    Public Sub summary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summary.Click
        Using Dlg As New SaveFileDialog
            Dlg.Title = "Save the daily turning summary"
            Dlg.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            Dlg.FileName = "TurningSummary_" & Format(Today, "yyyy-MM-dd") & ".txt"
            If Dlg.ShowDialog() = DialogResult.OK Then
                ' Nothing is written when the dialog is cancelled, and an existing file is
                ' overwritten.
                IO.File.WriteAllText(Dlg.FileName, Todays_Horiz_String())
            End If
        End Using
    End Sub
End Class
