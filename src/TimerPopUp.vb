''' <summary>
''' Closing the popup resets the text of TimerStatus entries 0 through 2 to "--".
''' </summary>
Public Class TimerPopUp
	
	Private Sub TimerPopUp_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.FormClosed
		
		Dim i As Integer
		For i = 0 To 2
			TimerStatus(i).Text = "--"
		Next i
		
	End Sub
End Class
