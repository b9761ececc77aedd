''' <summary>
''' Values shared by the writers of ini and export files.
''' </summary>
Module ValueHoldingIniFile
    ''' <summary>The double quote character, written around attribute values in HTML.</summary>
    Public Const Quote As String = """"
End Module
