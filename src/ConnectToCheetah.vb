''' <summary>
''' A form that links the program to a Cheetah server through an MNetCom client, using the server
''' name typed in ServerName. A successful connect registers the application name, raises the
''' NbExtConnections counter, updates the indicators on RecordingSession, sets CheetahOn, opens
''' CheetahInteractionWindow and closes the form. Disconnect undoes these steps and closes both
''' Cheetah windows. NbExtConnections is also changed by ConnectToMatlab, so the indicator color
''' depends on both links. A separate button reports the server name, IP address and current
''' timestamp as a status check.
''' </summary>
Public Class ConnectToCheetah
    Public mNetComClient As New MNetCom.MNetComClient

    'Constructor:
    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Disconnect starts disabled so that only Connect can be used until a link exists.
        DisconnectBtn.Enabled = False
    End Sub


    Private Sub ConnectBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectBtn.Click
        ' Clicking Connect while already connected does nothing.
        If mNetComClient.AreWeConnected() = False Then
            ConnectBtn.Text = "...Wait..."
            ' Repaints now so "...Wait..." is visible while ConnectToServer keeps the UI thread
            ' busy.
            Refresh()

            ' Try to connect to the server PC:

            If (mNetComClient.ConnectToServer(ServerName.Text.Trim())) Then

                ' Set the name of this application:

                mNetComClient.SetApplicationName("LabBook")

                ' Set the ability to connect to the server:

                ServerName.Enabled = False
                ConnectBtn.Enabled = False
                DisconnectBtn.Enabled = True
                ' This counter is shared with the Matlab form, so the label shows the total number
                ' of external links.
                NbExtConnections = NbExtConnections + 1
                RecordingSession.ExternalConnect.BackColor = Color.LightGreen
                RecordingSession.ExternalConnect.Text = NbExtConnections
                RecordingSession.ConnectCheetah.Image = My.Resources.connected
                CheetahOn = True
                RecordingSession.TimeStampLbl.Visible = True
                RecordingSession.ExternalTimer.Enabled = True
                TrackerOn = False
                CheetahInteractionWindow.Show()

                ' The form closes after a successful connect, so the caption reset below runs on a
                ' closed form.
                Me.Close()

            Else
                ' On failure the form stays open so the user can correct the server name and try
                ' again.
                MessageBox.Show(Me, "Connection to server failed: Are you sure Cheetah is running? or that the router is running?", "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

            ConnectBtn.Text = "Connect"
        End If
    End Sub
    Sub DisconnectBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisconnectBtn.Click
        If mNetComClient.AreWeConnected() Then

            ' Try to disconnect from the server PC:

            If mNetComClient.DisconnectFromServer() Then
                ' Set the ability to connect to the server:
                ServerName.Enabled = True
                ConnectBtn.Enabled = True
                DisconnectBtn.Enabled = False
                NbExtConnections = NbExtConnections - 1
                ' Green stays until the last link is gone. For example, with Cheetah and Matlab
                ' both connected the count is 2, and disconnecting Cheetah leaves 1, so the color
                ' and timer are unchanged.
                If NbExtConnections <= 0 Then
                    RecordingSession.ExternalConnect.BackColor = Color.Orange
                    RecordingSession.TimeStampLbl.Visible = False
                    RecordingSession.ExternalTimer.Enabled = False
                End If
                RecordingSession.ExternalConnect.Text = NbExtConnections
                RecordingSession.ConnectCheetah.Image = My.Resources.Disconnected
                CheetahOn = False
                ' Closing CheetahCommandCenter here keeps it from staying open after the link is
                ' gone.
                CheetahCommandCenter.Close()
                CheetahInteractionWindow.Close()

            Else
                MessageBox.Show(Me, "Disconnection from server failed", "NetCom Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

            ' The form closes whether the disconnect succeeded or failed.
            Me.Close()
        End If
    End Sub


    Private Sub IPconfirmBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IPconfirmBtn.Click
        'This procedure is used to double check the connection status. 
        Dim ServerPCName As String = ""
        Dim IP_S As String = ""
        ' ValOut is passed to SendCommand and is read afterwards as the reply to the command.
        Dim ValOut As String = "                                                               "
        ServerPCName = mNetComClient.GetServerPCName
        IP_S = mNetComClient.GetServerIPAddress
        If mNetComClient.AreWeConnected Then
            mNetComClient.SendCommand("-GetTimeStamp", ValOut)
            ' The first two characters of the reply are dropped before it is shown.
            Dim cur_tstamp = ValOut.Substring(2)
            MessageBox.Show(Me, "Server Name and IP: " + ServerPCName + " (" + IP_S + ") Curr tstamp: " + cur_tstamp, "Connection", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Else
            ' The name and IP are read before this check, but they are shown only when a link
            ' exists.
            MsgBox(" ...Not connected...")
        End If
    End Sub

    Private Sub DismissBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DismissBtn.Click
        Me.Close()
    End Sub
End Class
