Option Strict Off
Option Explicit On
Friend Class frmInitialCond
	Inherits System.Windows.Forms.Form
	
	Private Sub Form_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.FormClosed
		' No selection gives Nothing, which equals "" here, so nothing is stored.
		If txtInitDirect.SelectedItem <> "" Then
			' store the data
			TurnInputData.txtNewDate.Text = Now
			TurnInputData.txtNewDirection.Text = txtInitDirect.SelectedItem
			TurnInputData.txtNewDepth.Text = Inidepth.Text
            ' Empty names default to "E" plus the number, e.g. "E3".
            If TTName.Text = "" Then
                ' userdefined (empty) TTName was not active when button clicked
                TTName.Text = "E" & txtTTNum.Text
            End If
	        ' write the name to the electrode name
	        TTNames(txtTTNum.Text) = TTName.Text
	        ' txtTTNum holds a 1-based number, so "3" updates TTBtn(2).
	        TTBtn(CInt(txtTTNum.Text) - 1).Text = TTName.Text
				
			' hide the window
			Me.Hide()
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim store As Boolean = txtInitDirect.SelectedItem <> ""
        ' Closing runs Form_Closed, which sets the date and name, so the event is stored after it.
        Me.Close()
		If store Then
			TurnInputData.cmdStoreEvent_Click(eventSender, eventArgs)
		End If
	End Sub
	
	Private Sub Form_load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Initialise
        txtInitDirect.SelectedItem = ""

    End Sub
	
    ''' <summary>
    ''' Keeps TurnInputData current while the window is open; Form_Closed copies these values again
    ''' before cmdOK stores the event.
    ''' </summary>
    Public Sub txtInitDirect_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInitDirect.SelectedValueChanged
        TurnInputData.txtNewDirection.Text = UCase(txtInitDirect.SelectedItem)
    End Sub

    Public Sub Inidepth_Changed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Inidepth.TextChanged
        TurnInputData.txtNewDepth.Text = UCase(Inidepth.Text)
    End Sub
End Class
