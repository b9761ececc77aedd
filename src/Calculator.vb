''' <summary>
''' Computes a typed formula. Compute_Click replaces PI in Expression with a literal, and
''' ProcessCommand wraps the text as the Return expression of a shared function, compiles it in
''' memory and invokes it by reflection. The number goes to Result with a trailing space; when
''' CopyToLab is checked, it is also pasted into RecordingSession's SessionNote through the
''' clipboard.
''' </summary>
Public Class Calculator

    Private Function ProcessCommand(ByVal command As String) As Double
        'returns the double result of the math formula command
        Dim vbc As New Microsoft.VisualBasic.VBCodeProvider
        Dim params As New System.CodeDom.Compiler.CompilerParameters
        On Error GoTo bailout
        params.GenerateExecutable = False
        params.GenerateInMemory = True
        ' With System.Math imported, Math names work bare: "Sqrt(16)+1" compiles to Return
        ' Sqrt(16)+1 and yields 5.
        Dim s As String = "Imports System" + Environment.NewLine + "Imports System.Math" + Environment.NewLine + "Namespace ns " + Environment.NewLine + "Public Class class1" + Environment.NewLine + "Public Shared Function Evaluate()" + Environment.NewLine + "Return " + command + Environment.NewLine + "End Function" + Environment.NewLine + "End Class" + Environment.NewLine + "End Namespace"
        Dim results As System.CodeDom.Compiler.CompilerResults = vbc.CompileAssemblyFromSource(params, s)
        If results.Errors.Count > 0 Then
            MsgBox("Invalid Expression: " + command)
            ' The string "0" becomes 0.0 as the Double result.
            Return "0"
        End If
        'method 'Evaluate' must be Shared Public
        Dim o As System.Reflection.MethodInfo = results.CompiledAssembly.GetType("ns.class1").GetMethod("Evaluate")
        Return Convert.ToDouble(o.Invoke(Nothing, Nothing))
' Runtime errors jump here, and the function then returns the default 0.
bailout:
        MsgBox("An Error occured in the calculator")
    End Function


    Private Sub Compute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Compute.Click
        'compute the Expression to the Result
        Dim str1 As String
        ' Each PI is replaced, so 2*PI becomes 2*3.1415927.
        str1 = Replace(Expression.Text, "PI", "3.1415927")
        Dim Answer As Double
        Answer = ProcessCommand(str1)  ' do computation of Expression
        Dim str2 As String = CStr(Answer) + " "
        Result.Text = str2
        If CopyToLab.Checked Then
            Clipboard.SetDataObject(str2)
            Dim dataFmt As DataFormats.Format = DataFormats.GetFormat(DataFormats.Text)
            My.Forms.RecordingSession.SessionNote.Paste(dataFmt)
        End If
    End Sub

End Class
