Public NotInheritable Class SplashScreen1

    '---Partie para version

    Private Type_appli_webcam As Integer = 1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Type_appli_webcam is fixed at 1, so only the Free edition branch runs; any other value
        ' leaves the designer texts and both upload flags unchanged.
        Select Case Type_appli_webcam
            Case 0
                ApplicationTitle.Text = "Webcamfirst"
                ApplicationTitle2.Text = "Test edition"
                Ftp_autorise = True
                Http_autorise = False
                Limite.Text = ""
            Case 1
                ApplicationTitle.Text = "Webcamfirst"
                ApplicationTitle2.Text = "Free edition"
                Ftp_autorise = True
                Http_autorise = False
                Limite.Text = ""
        End Select

        'on prend le texte de la version
        Me.Version.Text = My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + " - " + My.Application.Info.Version.Build.ToString
        '---Fin partie version

        Me.Copyright.Text = My.Application.Info.Copyright
        'adresse du site supposé mis à jours de la version gratuite
        Adresse.Text = My.Settings.Adresse_site
        '---IL est necessaire de verifier si la langue est bien initialisée
        Fichier_langue = My.Settings.Language
    End Sub

    ''' <summary>
    ''' Fires once, about a second after load: Interval is 1000 ms and the handler disables the
    ''' timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Important d'attendre un moment
        Me.Hide()
        vcs.Show()
        Select_cam.Hide()
        'on desactive le timer
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Only hides the splash; the timer still fires and shows vcs.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Hide()
    End Sub
End Class
