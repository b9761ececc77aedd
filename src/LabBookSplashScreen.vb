''' <summary>
''' On load, the splash screen shows the application's title, or the assembly name without extension
''' when the title is empty. It then colours that label randomly from one shared Random: opaque,
''' with red and blue 0–154 and green 0–254.
''' </summary>
Public NotInheritable Class LabBookSplashScreen


    Private m_Rnd As New Random


    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set up the dialogs label title.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If


        ApplicationTitle.ForeColor = RandomRGBColor()

    End Sub

    Private Function RandomRGBColor() As Color
        Dim R As Integer, G As Integer, B As Integer

        R = m_Rnd.Next(0, 155)
        G = m_Rnd.Next(0, 255)
        B = m_Rnd.Next(0, 155)

        Return Color.FromArgb(255, R, G, B)
    End Function

End Class
