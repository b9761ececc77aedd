' Plain stand-in for the Excel host program (no Excel and no COM here), reached as
' Microsoft.Office.Interop.Excel. It keeps each sheet's cells in memory, writes a workbook on
' Save/SaveAs as a plain tab-separated text file at its path (a line "[sheet]" before each
' sheet's rows), and reads such a file back on Open.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public ReadOnly Property Workbooks As New Workbooks()
    End Class

    Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly Items As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim book As New Workbook(Me, "Book" & (Items.Count + 1))
            Items.Add(book)
            Return book
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As New Workbook(Me, Filename)
            Dim sheet As Worksheet = Nothing
            Dim row As Integer
            For Each line As String In File.ReadAllLines(Filename)
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    sheet = book.Worksheets.Add()
                    sheet.Name = line.Substring(1, line.Length - 2)
                    row = 0
                ElseIf sheet IsNot Nothing Then
                    row += 1
                    Dim values As String() = line.Split(vbTab(0))
                    For c As Integer = 0 To values.Length - 1
                        If values(c) <> "" Then sheet.Cells(row, c + 1) = values(c)
                    Next
                End If
            Next
            Items.Add(book)
            Return book
        End Function

        Friend Sub Remove(ByVal book As Workbook)
            Items.Remove(book)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly owner As Workbooks
        Private path As String
        Public ReadOnly Property Worksheets As New Sheets()

        Friend Sub New(ByVal owner As Workbooks, ByVal path As String)
            Me.owner = owner
            Me.path = path
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return path.Substring(path.LastIndexOf("\") + 1)
            End Get
        End Property

        ''' <summary>
        ''' Does nothing in this stub, whereas in Excel it makes the workbook the active one.
        ''' </summary>
        Public Sub Activate()
        End Sub

        Public Sub SaveAs(ByVal Filename As String)
            path = Filename
            Save()
        End Sub

        Public Sub Save()
            Using writer As New StreamWriter(path)
                For Each sheet As Worksheet In Worksheets
                    writer.WriteLine("[" & sheet.Name & "]")
                    For r As Integer = 1 To sheet.LastRow
                        Dim values As New List(Of String)
                        For c As Integer = 1 To sheet.LastColumn
                            values.Add(CStr(sheet.Cells(r, c)))
                        Next
                        writer.WriteLine(String.Join(vbTab, values))
                    Next
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Filename is ignored, and an omitted SaveChanges just skips saving, whereas Excel saves
        ''' under Filename when SaveChanges is True and may ask the user when it is omitted.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso CBool(SaveChanges) Then Save()
            owner.Remove(Me)
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly Items As New List(Of Worksheet)

        Public Function Add() As Worksheet
            Dim sheet As New Worksheet With {.Name = "Sheet" & (Items.Count + 1)}
            ' New sheets always go first here, whereas Excel puts them before the active sheet.
            Items.Insert(0, sheet)
            Return sheet
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    For Each sheet As Worksheet In Items
                        If String.Compare(sheet.Name, CStr(Index), True) = 0 Then Return sheet
                    Next
                    Throw New ArgumentException("No sheet named " & CStr(Index))
                End If
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Values As New Dictionary(Of Point, Object)

        Public Sub Activate()
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                ' Spans only the used rows and columns here, so Cells.Rows.Count gives the last
                ' used row, whereas Excel's Cells covers the whole sheet.
                Return New Range(Me, 1, 1, LastRow, LastColumn)
            End Get
        End Property

        ' Excel gives A1 as the used range of an empty sheet.
        Public ReadOnly Property UsedRange As Range
            Get
                Dim first As Integer = 1
                If Values.Count > 0 Then first = Values.Keys.Min(Function(p) p.Y)
                Return New Range(Me, first, 1, Math.Max(LastRow, 1), Math.Max(LastColumn, 1))
            End Get
        End Property

        Friend ReadOnly Property LastRow As Integer
            Get
                Return If(Values.Count = 0, 0, Values.Keys.Max(Function(p) p.Y))
            End Get
        End Property

        Friend ReadOnly Property LastColumn As Integer
            Get
                Return If(Values.Count = 0, 0, Values.Keys.Max(Function(p) p.X))
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Private ReadOnly top, left, bottom, right As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal top As Integer, ByVal left As Integer, ByVal bottom As Integer, ByVal right As Integer)
            Me.sheet = sheet : Me.top = top : Me.left = left : Me.bottom = bottom : Me.right = right
        End Sub

        Public ReadOnly Property Rows As Range
            Get
                Return Me
            End Get
        End Property

        ' The number of rows (Rows is the same range, counted by rows).
        Public ReadOnly Property Count As Integer
            Get
                Return bottom - top + 1
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return top
            End Get
        End Property

        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim key As New Point(left + CInt(ColumnIndex) - 1, top + CInt(RowIndex) - 1)
                ' Returns the cell's value itself, with "" for an empty cell, whereas Excel
                ' returns a Range whose Value is empty.
                Return If(sheet.Values.ContainsKey(key), sheet.Values(key), "")
            End Get
            Set(ByVal value As Object)
                sheet.Values(New Point(left + CInt(ColumnIndex) - 1, top + CInt(RowIndex) - 1)) = value
            End Set
        End Property
    End Class

End Namespace
