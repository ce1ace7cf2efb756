''' <summary>
''' Starts the program through Demarrer and checks what a user meets at launch. It then exercises
''' the per-camera setting strings, the language file lookups, the language switch and the tray
''' icon. Every body runs through Executer on the single UI thread. The program's forms and settings
''' are shared across tests, so a test that changes the language or the window state puts it back
''' before it ends.
''' </summary>
Public Class DemarrageTests

    <Fact>
    Public Sub Le_demarrage_montre_vcs_avec_son_menu_et_ses_cameras()
        Executer(Sub()
                     Demarrer()
                     ' The default instance from Appli.MyProject.Forms is the one Demarrer waited
                     ' on, so its state here is what the start produced.
                     Dim principale As vcs = Appli.MyProject.Forms.vcs
                     Assert.Equal("Webcamfirst", principale.Text)
                     Assert.Equal("Free edition", Appli.MyProject.Forms.SplashScreen1.ApplicationTitle2.Text)
                     Assert.False(Appli.MyProject.Forms.SplashScreen1.Visible)
                     Assert.Equal("Program", principale.Program.Text)
                     Assert.True(principale.NotifyIcon1.Visible)
                     ' Camera slot 1 exists right after the start, and its window is an MDI child
                     ' of vcs.
                     Assert.True(Objet_cam_exist(1))
                     Assert.Same(principale, Objet_cam(1).MdiParent)
                     Assert.True(Directory.Exists(Repertoire_photos))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Les_valeurs_par_camera_tiennent_dans_un_reglage()
        Executer(Sub()
                     Dim reglages = Appli.MySettings.Default
                     ' Each value goes in its own slot of one setting string: slot 3 for the
                     ' resolution, 9 for FTP and 2 for the audio file.
                     Ini_ecriture_integer(640, reglages.Cam_resol_x, 3)
                     Ini_ecriture_bool(True, reglages.Out_FTP, 9)
                     Ini_ecriture_string("Bip.wav", reglages.Audio_file, 2)
                     Assert.Equal(640, Ini_lecture_integer(reglages.Cam_resol_x, 3))
                     ' A slot of the same setting that was never written reads back as 0, and an
                     ' unwritten boolean slot reads False.
                     Assert.Equal(0, Ini_lecture_integer(reglages.Cam_resol_x, 7))
                     Assert.True(Ini_lecture_bool(reglages.Out_FTP, 9))
                     Assert.False(Ini_lecture_bool(reglages.Out_FTP, 8))
                     Assert.Equal("Bip.wav", Ini_lecture_string(reglages.Audio_file, 2))
                     ' A short or empty setting reads as empty and is padded on writing.
                     Dim court As String = ""
                     Assert.Equal("", Ini_lecture_string(court, 5))
                     ' Writing slot 5 into an empty string pads it, so splitting the result on "|"
                     ' gives 9 fields.
                     Ini_ecriture_integer(7, court, 5)
                     Assert.Equal(7, Ini_lecture_integer(court, 5))
                     Assert.Equal(9, court.Split("|"c).Length)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Un_texte_vient_du_fichier_de_langue_et_une_cle_absente_porte_une_etoile()
        Executer(Sub()
                     ' Lecture_init reads from the global Fichier_langue, which is set back to the
                     ' configured language at the end.
                     Fichier_langue = "French.language.xml"
                     Assert.Equal("Paramètres Programme", Lecture_init("Main", "Param_prog"))
                     ' A key missing from the file comes back as the key followed by "*", and so
                     ' does any key when the file itself is missing.
                     Assert.Equal("Absente*", Lecture_init("Main", "Absente"))
                     Fichier_langue = "Missing.language.xml"
                     Assert.Equal("Program*", Lecture_init("Main", "Program"))
                     Fichier_langue = Appli.MySettings.Default.Language
                 End Sub)
    End Sub

    <Fact>
    Public Sub Choisir_une_langue_renomme_le_menu_et_les_fenetres()
        Executer(Sub()
                     Demarrer()
                     Dim principale As vcs = Appli.MyProject.Forms.vcs
                     ' Choix_langue fills Language_list, and both English and Français must be
                     ' offered.
                     Choix_langue()
                     Assert.Contains("English", principale.Language_list.Items.Cast(Of String))
                     Assert.Contains("Français", principale.Language_list.Items.Cast(Of String))
                     Try
                         ' Selecting an item writes the file name into the Language setting. The
                         ' texts are checked only after Activated is raised on each form.
                         principale.Language_list.SelectedItem = "Français"
                         Assert.Equal("French.language.xml", Appli.MySettings.Default.Language)
                         Activer(principale)
                         Assert.Equal("Programme", principale.Program.Text)
                         Activer(Appli.MyProject.Forms.Form_FTP)
                         Assert.Equal("Serveur", Appli.MyProject.Forms.Form_FTP.L_serveur.Text)
                     Finally
                         ' English is restored even when an assertion fails, since later tests,
                         ' such as the startup one, expect "Program".
                         principale.Language_list.SelectedItem = "English"
                         Activer(principale)
                     End Try
                     Assert.Equal("Program", principale.Program.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Le_double_clic_sur_l_icone_ramene_la_fenetre_cachee()
        Executer(Sub()
                     Demarrer()
                     Dim principale As vcs = Appli.MyProject.Forms.vcs
                     ' Minimising hides the window (under the window manager that tests/run starts).
                     principale.WindowState = FormWindowState.Minimized
                     ' Pumps messages for up to 3 seconds while the minimised window hides.
                     Assert.True(Attendre(Function() Not principale.Visible, 3))
                     ' The double-click handler is private, so reflection calls it with the tray
                     ' icon as sender and a left-button, two-click event.
                     principale.GetType().GetMethod("NotifyIcon1_MouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                         .Invoke(principale, New Object() {principale.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
                     ' Back, after the window manager's answers, with its menu shown.
                     Attendre(Function() False, 1)
                     Assert.True(principale.Visible)
                     Assert.True(principale.Program.Visible)
                     Assert.Equal(FormWindowState.Normal, principale.WindowState)
                 End Sub)
    End Sub
End Class
