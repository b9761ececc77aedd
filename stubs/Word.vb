' Plain stand-in for the Word host program (no Word and no COM here). It serves
' CreateObject("Word.Application") with the members that sRTF_To_HTML calls: a document opened
' from an RTF file is saved as HTML made from the document's paragraphs.
Imports System.IO
Imports System.Net

Namespace Global.Microsoft.Office.Interop.Word

    <System.Runtime.InteropServices.ProgId("Word.Application")>
    Public Class ApplicationStandIn
        Implements _Application

        Private ReadOnly docs As New Documents()
        Private ReadOnly wins As New WindowList()

        Public ReadOnly Property Name As String Implements _Application.Name
            Get
                Return "Word"
            End Get
        End Property

        Public ReadOnly Property Documents As Documents Implements _Application.Documents
            Get
                Return docs
            End Get
        End Property

        Public ReadOnly Property Windows As Windows Implements _Application.Windows
            Get
                Return wins
            End Get
        End Property

        Public Property Visible As Boolean Implements _Application.Visible

        Public Sub Quit(ByRef SaveChanges As Object, ByRef OriginalFormat As Object, ByRef RouteDocument As Object) Implements _Application.Quit
            docs.Items.Clear()
        End Sub
    End Class

    Public Class Documents
        Implements IEnumerable

        Friend ReadOnly Items As New List(Of Document)

        Public Function Open(ByRef FileName As Object) As Document
            Dim doc As New Document(CStr(FileName), Me)
            Items.Add(doc)
            Return doc
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class Document
        Private ReadOnly owner As Documents
        Private ReadOnly rtb As New RichTextBox()

        Friend Sub New(ByVal path As String, ByVal owner As Documents)
            Me.owner = owner
            rtb.LoadFile(path, RichTextBoxStreamType.RichText)
        End Sub

        ' The HTML keeps each paragraph, and bold, italic and underlined words.
        Public Sub SaveAs(ByRef FileName As Object, Optional ByRef FileFormat As Object = Nothing)
            Dim html As New System.Text.StringBuilder("<html><body>" & vbCrLf)
            Dim lines As String() = rtb.Lines
            For n As Integer = 0 To lines.Length - 1
                html.Append("<p>" & FormatRun(lines(n), rtb.GetFirstCharIndexFromLine(n)) & "</p>" & vbCrLf)
            Next
            html.Append("</body></html>")
            File.WriteAllText(CStr(FileName), html.ToString())
        End Sub

        Private Function FormatRun(ByVal line As String, ByVal start As Integer) As String
            Dim result As New System.Text.StringBuilder()
            For i As Integer = 0 To line.Length - 1
                rtb.Select(start + i, 1)
                Dim style As FontStyle = If(rtb.SelectionFont Is Nothing, FontStyle.Regular, rtb.SelectionFont.Style)
                Dim c As String = WebUtility.HtmlEncode(line(i).ToString())
                If (style And FontStyle.Bold) <> 0 Then c = "<b>" & c & "</b>"
                If (style And FontStyle.Italic) <> 0 Then c = "<i>" & c & "</i>"
                If (style And FontStyle.Underline) <> 0 Then c = "<u>" & c & "</u>"
                result.Append(c)
            Next
            Return result.ToString().Replace("</b><b>", "").Replace("</i><i>", "").Replace("</u><u>", "")
        End Function

        Public Sub Close(Optional ByRef SaveChanges As Object = Nothing)
            owner.Items.Remove(Me)
            rtb.Dispose()
        End Sub
    End Class

    Public Class Window
        Public Property Visible As Boolean
    End Class

    Friend Class WindowList
        Implements Windows

        Private ReadOnly Items As New List(Of Window)

        Default Public ReadOnly Property Item(ByVal Index As Object) As Window Implements Windows.Item
            Get
                Return Items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

End Namespace
