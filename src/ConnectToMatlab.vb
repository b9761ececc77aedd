''' <summary>
''' Starts a COM automation session of "Matlab.Application" on the machine named in ServerName and
''' keeps it in the shared Matlab field, with MatlabOn marking the link. It uses the same
''' NbExtConnections counter and RecordingSession indicator as the Cheetah form and opens
''' MatlabInteraction on success. Disconnect releases the COM object, forces a collection and closes
''' the interaction window. The confirm button only checks whether any instance is running.
''' </summary>
Public Class ConnectToMatlab
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        DisconnectBtn.Enabled = False
    End Sub
    Private Sub ConnectBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectBtn.Click
        ' MatlabOn stops a second session being created on top of the first.
        If MatlabOn = False Then
            ConnectBtn.Text = "...Wait..."
            Refresh()
            Try
                ' The second argument tells CreateObject which machine to create the object on.
                ' Any failure jumps to the Catch block.
                Matlab = CreateObject("Matlab.Application", ServerName.Text)
                Matlab.Visible = True
                MatlabOn = True
                NbExtConnections = NbExtConnections + 1
                RecordingSession.ExternalConnect.BackColor = Color.LightGreen
                RecordingSession.ExternalConnect.Text = NbExtConnections
                RecordingSession.ConnectToMatlabToolStripMenuItem.Image = My.Resources.connected
                ServerName.Enabled = False
                ConnectBtn.Enabled = False
                DisconnectBtn.Enabled = True
                MatlabInteraction.Show()
            Catch
                ' Inside Catch, Err.Description holds the message of the caught exception.
                MsgBox("Error Connecting to Matlab:" & Environment.NewLine & Err.Description)
                MatlabOn = False
            End Try
            ConnectBtn.Text = "Connect"
            ' The form closes on both success and failure, so a retry means reopening it.
            Me.Close()
        Else
            MsgBox("Already Connected")
        End If
    End Sub
    Sub DisconnectBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisconnectBtn.Click
        If Matlab.Equals(Nothing) = False Then
            ' Try to disconnect from the server PC:
            MatlabOn = False
            NbExtConnections = NbExtConnections - 1
            ' Unlike the Cheetah form, this path changes only the color and leaves the timestamp
            ' label and timer alone.
            If NbExtConnections <= 0 Then
                RecordingSession.ExternalConnect.BackColor = Color.Orange
            End If
            RecordingSession.ExternalConnect.Text = NbExtConnections
            RecordingSession.ConnectToMatlabToolStripMenuItem.Image = My.Resources.Disconnected
            ServerName.Enabled = True
            ConnectBtn.Enabled = True
            DisconnectBtn.Enabled = False

            ' A COM reference is released before the field is cleared, then a collection runs so
            ' no wrapper keeps the session.
            If System.Runtime.InteropServices.Marshal.IsComObject(Matlab) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(Matlab)
            Matlab = Nothing
            GC.Collect()
            MatlabInteraction.Close()
            Me.Close()
        Else
            MsgBox("Need to connect first")
        End If
    End Sub


    Private Sub IPconfirmBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPconfirmBtn.Click
        'This procedure is used to double check the connection status. 

        Dim Matlab
        ' With On Error Resume Next, a failed GetObject sets Err instead of throwing, and
        ' Err.Number stays 0 only when a running instance was found.
        On Error Resume Next
        ' The local Matlab hides the shared field, so this check never touches the connected
        ' session.
        Matlab = GetObject(, "Matlab.Application")
        If Err.Number = 0 Then
            MsgBox("Matlab is running")
        Else
            MsgBox("Matlab is not running")
        End If
        ' Clears the error so the next check starts with Err.Number at 0.
        Err.Clear()


        Matlab = Nothing
    End Sub

    Private Sub DismissBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DismissBtn.Click
        Me.Close()
    End Sub

End Class
