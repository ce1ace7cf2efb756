''' <summary>
''' Tests for the photo outputs (FTP upload, copy to a LAN folder and mail), each run through
''' Executer after Demarrer. Every output is fed through shared circular queues: a test fills the
''' slot at the write index (…_a_envoyer) and advances it modulo 100, then waits until the sent
''' index (…_a_ete_envoye) catches up, which shows the program has sent every pending entry. Where
''' needed, a local server process stands in for the remote end. Settings, timers and queue indexes
''' are shared, so each test sets the sent index equal to the write index before and after, and
''' resets the settings it changed in Finally.
''' </summary>
Public Class SortieTests

    ''' <summary>Queues a photo for the FTP output, as a camera window does.</summary>
    Private Shared Sub File_ftp(ByVal fichier As String, ByVal dossier As String)
        ' The three parallel arrays are filled before the write index moves, so the slot is
        ' complete by the time the index counts it as pending.
        Ftp_fichier_source(Ftp_index_a_envoyer) = fichier
        Ftp_fichier_destination(Ftp_index_a_envoyer) = dossier
        Ftp_num_cam(Ftp_index_a_envoyer) = 1
        ' The modulo makes the queue circular: index 99 becomes 0, so at most 100 slots are in
        ' use.
        Ftp_index_a_envoyer = (Ftp_index_a_envoyer + 1) Mod 100
    End Sub

    ''' <summary>
    ''' Every call writes the same file name, so each queued entry points at the latest image saved
    ''' there.
    ''' </summary>
    Private Shared Function Photo() As String
        Dim fichier As String = Path.Combine(Repertoire_photos, "sortie_test.jpg")
        Image_test(New Size(320, 240), New Rectangle(10, 10, 50, 50)).Save(fichier, Imaging.ImageFormat.Jpeg)
        Return fichier
    End Function

    Private Shared Function Serveur_ftp(ByVal racine As String) As Process
        ' The arguments bind the server to loopback on port 2121, allow writes (-w), serve racine
        ' as its root and define the one account the tests log in with.
        Return Serveur(2121, "-m pyftpdlib -i 127.0.0.1 -p 2121 -w -d " & racine & " -u webcam -P secret")
    End Function

    <Fact>
    Public Sub L_envoi_FTP_met_les_photos_sur_le_serveur_et_reessaie_en_cas_d_echec()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim racine As String = Dossier_temporaire()
                     Directory.CreateDirectory(Path.Combine(racine, "photos"))
                     Dim serveur As Process = Serveur_ftp(racine)
                     Try
                         reglages.FTP_serveur = "127.0.0.1:2121"
                         reglages.FTP_user = "webcam"
                         reglages.FTP_password = "secret"
                         reglages.FTP_sortie = "YYY"
                         ' With a maximum of 2, the three photos are numbered 0, 1 and then 0
                         ' again, so only Photo_0 and Photo_1 appear and the last index written is
                         ' 0.
                         reglages.FTP_maxi = 2
                         reglages.FTP_on = True
                         ' Emptying the queue first keeps entries left by other tests out of this
                         ' wait and out of the server folder.
                         Ftp_index_a_ete_envoye = Ftp_index_a_envoyer
                         For i As Integer = 1 To 3
                             File_ftp(Photo(), "photos")
                         Next
                         ' The wait ends only once every queued photo has been counted as sent.
                         Assert.True(Attendre(Function() Ftp_index_a_ete_envoye = Ftp_index_a_envoyer, 30))
                         Dim dossier As String = Path.Combine(racine, "photos")
                         ' Ordinal order fixes the expected array: '.' (0x2E) sorts before '_'
                         ' (0x5F), so Photo.jpg precedes Photo_0.jpg, and 'P' sorts before 'l', so
                         ' last_photo_index.js comes last.
                         Dim noms = Directory.GetFiles(dossier).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
                         ' Adding 100 and dropping the first digit gives a two-digit hour, e.g. 7
                         ' gives "107" and then "07", and 14 gives "14".
                         Dim heure As String = (Hour(Now) + 100).ToString.Substring(1)
                         Assert.Equal(New String() {"Photo.jpg", "Photo_0.jpg", "Photo_1.jpg", "Photo_h" & heure & ".jpg", "last_photo_index.js"}, noms)
                         ' The third photo wrapped round to number 0.
                         Assert.Equal("var last_photo_index=0;", File.ReadAllText(Path.Combine(dossier, "last_photo_index.js")).Trim())
                         Assert.Equal(1, Ini_lecture_integer(reglages.FTP_compteur, 1))
                         Assert.Contains("FTP OK Webcam : 1", journal_contenu)
                         ' A wrong password: the photo stays queued.
                         reglages.FTP_password = "wrong"
                         ' The sent index is captured so that, after the failed login, it can be
                         ' shown not to have moved.
                         Dim envoye As Integer = Ftp_index_a_ete_envoye
                         File_ftp(Photo(), "photos")
                         Assert.True(Attendre(Function() journal_contenu.Contains("FTP aborted - Retry"), 30))
                         Assert.Equal(envoye, Ftp_index_a_ete_envoye)
                     Finally
                         reglages.FTP_on = False
                         reglages.FTP_password = "secret"
                         ' Marking everything as sent drops the photo that failed, so later tests
                         ' never retry it.
                         Ftp_index_a_ete_envoye = Ftp_index_a_envoyer
                         serveur.Kill()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Test_FTP_dit_si_le_dossier_est_joignable()
        Executer(Sub()
                     Demarrer()
                     Dim racine As String = Dossier_temporaire()
                     Dim dossier As String = Path.Combine(racine, "photos")
                     Directory.CreateDirectory(dossier)
                     File.WriteAllText(Path.Combine(dossier, "a.jpg"), "a")
                     File.WriteAllText(Path.Combine(dossier, "b.jpg"), "b")
                     Dim serveur As Process = Serveur_ftp(racine)
                     ' The default form instance is driven directly: its fields are filled as a
                     ' user would fill them, then its buttons are clicked.
                     Dim reglage As Form_FTP = Appli.MyProject.Forms.Form_FTP
                     Try
                         reglage.T_serveur.Text = "127.0.0.1:2121"
                         reglage.T_user.Text = "webcam"
                         reglage.T_password.Text = "secret"
                         reglage.T_directory.Text = "photos"
                         Cliquer(reglage.Test_ftp)
                         Assert.Equal("FTP OK", reglage.L_test_ftp.Text)
                         reglage.T_password.Text = "wrong"
                         Cliquer(reglage.Test_ftp)
                         ' The expected text ends with a space and must match exactly.
                         Assert.Equal("Error on FTP connection ", reglage.L_test_ftp.Text)
                         ' OK with a maximum that is not a number saves the rest and keeps the stored maximum.
                         reglage.FTP_on.Checked = True
                         reglage.T_maxi.Text = "abc"
                         Cliquer(reglage.OK)
                         Assert.True(Appli.MySettings.Default.FTP_on)
                         Assert.Equal("photos", Appli.MySettings.Default.FTP_directory)
                         ' The valid fields are still saved even though the maximum is rejected.
                         Assert.Equal(100, Appli.MySettings.Default.FTP_maxi)
                     Finally
                         Appli.MySettings.Default.FTP_on = False
                         serveur.Kill()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub La_copie_LAN_ecrit_dans_le_dossier_de_la_camera_et_reessaie_sans_dossier()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim racine As String = Dossier_temporaire()
                     Dim dossier As String = Path.Combine(racine, "Webcam_1")
                     Directory.CreateDirectory(dossier)
                     reglages.LAN_directory = racine
                     reglages.LAN_sortie = "YYY"
                     reglages.LAN_on = True
                     ' The LAN queue is emptied before filling it, as in the FTP test, so only
                     ' this test's entries are counted.
                     Lan_index_a_ete_envoye = Lan_index_a_envoyer
                     Try
                         For i As Integer = 1 To 2
                             Lan_fichier_source(Lan_index_a_envoyer) = Photo()
                             ' The destination is the camera folder created above; the backslash
                             ' assumes Windows paths.
                             Lan_fichier_destination(Lan_index_a_envoyer) = racine & "\Webcam_1"
                             Lan_num_cam(Lan_index_a_envoyer) = 1
                             Lan_index_a_envoyer = (Lan_index_a_envoyer + 1) Mod 100
                         Next
                         Assert.True(Attendre(Function() Lan_index_a_ete_envoye = Lan_index_a_envoyer, 20))
                         Dim noms = Directory.GetFiles(dossier).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
                         Dim heure As String = (Hour(Now) + 100).ToString.Substring(1)
                         ' LAN copies carry a _lan suffix and, unlike the FTP output, no
                         ' last_photo_index.js file is expected.
                         Assert.Equal(New String() {"Photo_lan.jpg", "Photo_lan_0.jpg", "Photo_lan_1.jpg", "Photo_lan_h" & heure & ".jpg"}, noms)
                         Assert.Contains("LAN OK Webcam : 1", journal_contenu)
                         ' A missing folder: the photo stays queued.
                         Dim envoye As Integer = Lan_index_a_ete_envoye
                         Lan_fichier_source(Lan_index_a_envoyer) = Photo()
                         ' Webcam_9 is never created, so this copy has no folder to write to.
                         Lan_fichier_destination(Lan_index_a_envoyer) = racine & "\Webcam_9"
                         Lan_num_cam(Lan_index_a_envoyer) = 9
                         Lan_index_a_envoyer = (Lan_index_a_envoyer + 1) Mod 100
                         Assert.True(Attendre(Function() journal_contenu.Contains("LAN aborted - Retry"), 20))
                         Assert.Equal(envoye, Lan_index_a_ete_envoye)
                         ' The LAN dialog keeps a change not yet saved when the user comes back to it.
                         Dim reglage As Form_LAN = Appli.MyProject.Forms.Form_LAN
                         reglage.Show()
                         ' The dialog fills its folder box from the settings; waiting for it
                         ' avoids editing the form before it has loaded.
                         Assert.True(Attendre(Function() reglage.Thetextbox.Text = racine, 5))
                         reglage.LAN_on.Checked = False
                         ' Reactivating the form must not reload the stored settings over the
                         ' unchecked box.
                         Activer(reglage)
                         Assert.False(reglage.LAN_on.Checked)
                         ' Cancel throws the unsaved change away, so LAN_on in the settings is not
                         ' touched by the dialog.
                         Cliquer(reglage.Cancel)
                     Finally
                         reglages.LAN_on = False
                         Lan_index_a_ete_envoye = Lan_index_a_envoyer
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Le_mail_previent_les_uns_et_joint_les_photos_pour_les_autres()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim boite As String = Path.Combine(Dossier_temporaire(), "maildir")
                     ' The Mailbox handler writes each message it receives into a maildir under
                     ' boite, and delivered messages land in its "new" subfolder.
                     Dim smtp As Process = Serveur(25, "-m aiosmtpd -n -l 127.0.0.1:25 -c aiosmtpd.handlers.Mailbox " & boite)
                     Dim envoi As Form_send_photo = Appli.MyProject.Forms.Form_send_photo
                     ' The timer's interval is saved so Finally can put it back.
                     Dim intervalle As Integer = envoi.Timer_MAIL.Interval
                     Try
                         reglages.MAIL_SMTP = "127.0.0.1"
                         reglages.MAIL_from = "webcam@localhost"
                         reglages.MAIL_To_1 = "notice@localhost"
                         reglages.MAIL_To_2 = "photos@localhost"
                         ' The assertions below rely on this marking entry 2 as the recipient
                         ' whose mail carries the photos, while recipient 1 gets a notice only.
                         Ini_ecriture_bool(True, reglages.MAIL_Picture, 2)
                         ' OK with the interval left empty saves the settings with an interval of 0.
                         Dim reglage As Form_mail = Appli.MyProject.Forms.Form_mail
                         reglage.Show()
                         reglage.MAIL_On.Checked = True
                         reglage.T_tempo.Text = ""
                         Cliquer(reglage.OK)
                         Assert.Equal(0, reglages.MAIL_tempo)
                         Assert.True(reglages.MAIL_on)
                         Assert.Equal("photos@localhost", reglages.MAIL_To_2)
                         ' A 200 ms interval makes the mail timer fire quickly enough for the
                         ' waits below.
                         envoi.Timer_MAIL.Interval = 200
                         ' The mail queue is emptied first so the notice counts only the two
                         ' photos queued here.
                         Mail_index_a_ete_envoye = Mail_index_a_envoyer
                         For i As Integer = 1 To 2
                             Mail_fichier_source(Mail_index_a_envoyer) = Photo()
                             Mail_index_a_envoyer = (Mail_index_a_envoyer + 1) Mod 100
                         Next
                         Assert.True(Attendre(Function() journal_contenu.Contains("MAIL OK"), 30))
                         Assert.Equal(Mail_index_a_envoyer, Mail_index_a_ete_envoye)
                         ' The maildir may not exist until the first message arrives, so its
                         ' existence is checked before its files are counted.
                         Assert.True(Attendre(Function() Directory.Exists(Path.Combine(boite, "new")) AndAlso Directory.GetFiles(Path.Combine(boite, "new")).Length = 2, 10))
                         Dim mails = Directory.GetFiles(Path.Combine(boite, "new")).Select(Function(f) File.ReadAllText(f)).ToArray()
                         Assert.Equal(2, mails.Length)
                         ' Single throws on zero or several matches, so each recipient must have
                         ' exactly one message.
                         Dim avis As String = mails.Single(Function(m) m.Contains("To: notice@localhost"))
                         Dim photos As String = mails.Single(Function(m) m.Contains("To: photos@localhost"))
                         Dim piece As String = "content-disposition: attachment"
                         ' The match ignores case so that the header's spelling does not matter;
                         ' the notice must carry no attachment.
                         Assert.Equal(0, Text.RegularExpressions.Regex.Matches(avis, piece, Text.RegularExpressions.RegexOptions.IgnoreCase).Count)
                         ' The count matches the two photos queued above.
                         Assert.Contains("2 picture(s) captured", avis)
                         Assert.Equal(2, Text.RegularExpressions.Regex.Matches(photos, piece, Text.RegularExpressions.RegexOptions.IgnoreCase).Count)
                         ' The sent photo's file is free again.
                         File.Open(Path.Combine(Repertoire_photos, "sortie_test.jpg"), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
                     Finally
                         ' Turning mail off and restoring the interval keeps the timer from
                         ' sending in later tests.
                         reglages.MAIL_on = False
                         envoi.Timer_MAIL.Interval = intervalle
                         ' Any pending mail entries are dropped so they are not sent after this
                         ' test.
                         Mail_index_a_ete_envoye = Mail_index_a_envoyer
                         smtp.Kill()
                     End Try
                 End Sub)
    End Sub
End Class
