' Plain stand-in for the Matlab host program (its Automation server can't be had here). It serves
' CreateObject("Matlab.Application") and, while the program holds it, GetObject(,
' "Matlab.Application") (stubs/RunningObjects.vb). Execute evaluates what it can of a command
' (numbers, + - * / ^, parentheses, pi, sqrt, names assigned earlier, several statements split by ;
' or ,) and answers in Matlab's console form; anything else gets an error text.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Global.Matlab

    <System.Runtime.InteropServices.ProgId("Matlab.Application")>
    Public Class Application
        ''' <summary>
        ''' The value is only stored; no window is shown or hidden, unlike Matlab, where this shows
        ''' or hides the command window.
        ''' </summary>
        Public Property Visible As Boolean

        Private ReadOnly variables As New Dictionary(Of String, Double)
        Private tokens As List(Of String)
        Private pos As Integer

        Public Sub New()
            LabBook.RunningObjects.EnterRunningObject("Matlab.Application", Me)
        End Sub

        Public Function Execute(ByVal command As String) As String
            Dim output As New System.Text.StringBuilder()
            Try
                For Each m As Match In Regex.Matches(command, "([^;,]+)([;,]?)")
                    Dim statement As String = m.Groups(1).Value.Trim()
                    If statement = "" OrElse statement.StartsWith("%") Then Continue For
                    Dim name As String = "ans"
                    Dim assign As Match = Regex.Match(statement, "^([A-Za-z]\w*)\s*=(?!=)(.*)$")
                    If assign.Success Then
                        name = assign.Groups(1).Value
                        statement = assign.Groups(2).Value
                    End If
                    Dim value As Double = Evaluate(statement)
                    variables(name) = value
                    If m.Groups(2).Value <> ";" Then
                        output.Append(name & " =" & vbLf & vbLf & "    " & value.ToString("0.####", CultureInfo.InvariantCulture) & vbLf & vbLf)
                    End If
                Next
            Catch ex As Exception
                Return "??? " & ex.Message & vbLf
            End Try
            Return output.ToString()
        End Function

        Private Function Evaluate(ByVal text As String) As Double
            tokens = New List(Of String)
            For Each m As Match In Regex.Matches(text, "\d+\.?\d*(?:[eE][-+]?\d+)?|\.\d+|[A-Za-z]\w*|\S")
                tokens.Add(m.Value)
            Next
            pos = 0
            Dim value As Double = Sum()
            If pos < tokens.Count Then Throw New Exception("Error: Unexpected MATLAB expression.")
            Return value
        End Function

        Private Function Peek() As String
            Return If(pos < tokens.Count, tokens(pos), "")
        End Function

        Private Function Sum() As Double
            Dim value As Double = Product()
            While Peek() = "+" OrElse Peek() = "-"
                pos += 1
                If tokens(pos - 1) = "+" Then value += Product() Else value -= Product()
            End While
            Return value
        End Function

        Private Function Product() As Double
            Dim value As Double = Power()
            While Peek() = "*" OrElse Peek() = "/"
                pos += 1
                If tokens(pos - 1) = "*" Then value *= Power() Else value /= Power()
            End While
            Return value
        End Function

        Private Function Power() As Double
            Dim value As Double = Unary()
            If Peek() = "^" Then
                pos += 1
                ' The right side is parsed by Power again, so 2^3^2 gives 2^9 = 512 here, while
                ' Matlab works ^ from left to right and gives 64. Unary minus also binds before ^,
                ' so -2^2 gives 4 here, where Matlab gives -4.
                value = Math.Pow(value, Power())
            End If
            Return value
        End Function

        Private Function Unary() As Double
            If Peek() = "-" Then pos += 1 : Return -Unary()
            If Peek() = "+" Then pos += 1 : Return Unary()
            Return Atom()
        End Function

        Private Function Atom() As Double
            Dim token As String = Peek()
            pos += 1
            Dim number As Double
            If token = "(" Then
                Dim value As Double = Sum()
                If Peek() <> ")" Then Throw New Exception("Error: Expression or statement is incorrect--possibly unbalanced (, {, or [.")
                pos += 1
                Return value
            ElseIf Double.TryParse(token, NumberStyles.Float, CultureInfo.InvariantCulture, number) Then
                Return number
            ElseIf token = "pi" Then
                Return Math.PI
            ElseIf token = "sqrt" AndAlso Peek() = "(" Then
                Return Math.Sqrt(Atom())
            ElseIf variables.ContainsKey(token) Then
                Return variables(token)
            ElseIf Regex.IsMatch(token, "^[A-Za-z]") Then
                Throw New Exception("Undefined function or variable '" & token & "'.")
            End If
            Throw New Exception("Error: Unexpected MATLAB expression.")
        End Function
    End Class

End Namespace
