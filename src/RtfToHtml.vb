''' <summary>
''' RTF to HTML through Word: the RTF goes to a temporary file, which Word opens and saves as HTML.
''' </summary>
Module RtfToHtml
    Private Const wdFormatHTML As Integer = 8

    Public Function sRTF_To_HTML(ByVal sRTF As String) As String
        Dim rtfFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "LabBook_" & Guid.NewGuid().ToString("N") & ".rtf")
        Dim htmlFile As String = IO.Path.ChangeExtension(rtfFile, ".html")
        IO.File.WriteAllText(rtfFile, sRTF)
        Dim word As Microsoft.Office.Interop.Word._Application = CreateObject("Word.Application")
        Try
            Dim doc = word.Documents.Open(rtfFile)
            doc.SaveAs(htmlFile, wdFormatHTML)
            doc.Close(False)
            Return IO.File.ReadAllText(htmlFile)
        Finally
            word.Quit(False, Nothing, Nothing)
            IO.File.Delete(rtfFile)
            If IO.File.Exists(htmlFile) Then IO.File.Delete(htmlFile)
        End Try
    End Function
End Module
