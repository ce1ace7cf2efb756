''' <summary>
''' Feeds synthetic frames to a hidden camera window for slot 5 and checks when a photo is saved.
''' The cases are motion against the previous frame, sensitivity, start delay, idle time, a mask
''' drawn in Form_click, periodic shots, halving and file names held open. Camera_de_test clears
''' slot 5's per-camera settings and mask file before it builds the window. Photo_prise restarts
''' detection, sends a still frame and then a changed one, and reports whether Last_file_saved
''' changed. Settings and global counters are shared with other tests, so each test restores in
''' Finally what it altered.
''' </summary>
Public Class PhotoTests
    ''' <summary>
    ''' A zero-sized rectangle: FillRectangle draws nothing, so the frame stays plain background.
    ''' </summary>
    Private Shared ReadOnly Vide As New Rectangle(0, 0, 0, 0)
    ''' <summary>
    ''' The intruding block, 60 x 80 at (200, 100) on a 320 x 240 frame, white unless a colour is
    ''' given.
    ''' </summary>
    Private Shared ReadOnly Intrus As New Rectangle(200, 100, 60, 80)

    ''' <summary>A camera window of slot 5, not shown, with motion detection on and no delay.</summary>
    Private Shared Function Camera_de_test() As Webcam
        Dim reglages = Appli.MySettings.Default
        ' Setting these shared strings to Nothing drops whatever any slot held from earlier tests
        ' before slot 5 is written.
        reglages.Mvm_detect = Nothing
        reglages.Mvm_sensibilite = Nothing
        reglages.Hr_chck_period = Nothing
        reglages.Tempo_si_inactif_ = Nothing
        reglages.Out_reduction = Nothing
        reglages.Out_FTP = Nothing
        reglages.Out_LAN = Nothing
        reglages.Out_Mail = Nothing
        ' With no start delay, the first changed frame can already produce a photo.
        reglages.Tempo_demarrage = 0
        Ini_ecriture_bool(True, reglages.Mvm_detect, 5)
        Ini_ecriture_integer(50, reglages.Mvm_sensibilite, 5)
        ' Removes slot 5's mask file, so no mask left by an earlier test is loaded.
        File.Delete(Path.Combine(Repertoire_photos, "Masque_Cam5.txt"))
        Dim fenetre As New Webcam
        ' The slot number is set before Init_masque and Init_detect_mvm, so both work on slot 5.
        fenetre.Info_camera.Numero_Objet_cam = 5
        fenetre.Init_masque()
        fenetre.Init_detect_mvm()
        Return fenetre
    End Function

    ''' <summary>Hands the window a still frame, then one where someone walks in.</summary>
    Private Shared Function Photo_prise(ByVal fenetre As Webcam, Optional ByVal bloc As Rectangle? = Nothing, Optional ByVal couleur As Color? = Nothing) As Boolean
        ' The name saved before the frames. A different name afterwards means a photo was saved.
        Dim avant As String = fenetre.Info_camera.Last_file_saved
        Dim seconde As Bitmap = Image_test(New Size(320, 240), If(bloc, Intrus), couleur)
        ' Restarts detection before the pair of frames, so each call starts from the same state
        ' whatever earlier calls sent.
        fenetre.Init_detect_mvm()
        fenetre.NewCaptureReady(Image_test(New Size(320, 240), Vide))
        fenetre.NewCaptureReady(seconde)
        Return fenetre.Info_camera.Last_file_saved <> avant
    End Function

    <Fact>
    Public Sub Un_mouvement_prend_une_photo_marquee_et_la_met_dans_les_files()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim fenetre As Webcam = Camera_de_test()
                     Ini_ecriture_bool(True, reglages.Out_FTP, 5)
                     Ini_ecriture_bool(True, reglages.Out_LAN, 5)
                     Ini_ecriture_bool(True, reglages.Out_Mail, 5)
                     reglages.FTP_directory = "photos"
                     reglages.LAN_directory = "/tmp/lan"
                     ' Queue positions before the photo. Each queue wraps at 100, so the next
                     ' position is (n + 1) Mod 100; for example, 99 goes to 0.
                     Dim ftp As Integer = Ftp_index_a_envoyer, lan As Integer = Lan_index_a_envoyer, mail As Integer = Mail_index_a_envoyer
                     Try
                         fenetre.NewCaptureReady(Image_test(New Size(320, 240), Vide))
                         ' The first frame after set-up gives no photo. Only the second frame,
                         ' which differs by the block, does.
                         Assert.Equal("", fenetre.Info_camera.Last_file_saved)
                         fenetre.NewCaptureReady(Image_test(New Size(320, 240), Intrus))
                         Dim fichier As String = fenetre.Info_camera.Last_file_saved
                         Assert.Equal(Repertoire_photos, Path.GetDirectoryName(fichier))
                         ' The saved file name must also appear in the log, after the camera
                         ' number.
                         Assert.Contains("Photo Webcam : 5 - " & Path.GetFileName(fichier), journal_contenu)
                         Assert.NotNull(fenetre.PictureBox_photo.Image)
                         Using photo As New Bitmap(fichier)
                             Assert.Equal(New Size(320, 240), photo.Size)
                             ' The clock and the title are stamped at the top left.
                             Dim marques As Integer = 0
                             For x As Integer = 0 To 199
                                 For y As Integer = 0 To 44
                                     If photo.GetPixel(x, y).GetBrightness() > 0.8 Then marques += 1
                                 Next
                             Next
                             Assert.True(marques > 30, "stamp pixels: " & marques)
                         End Using
                         ' FTP gets the photo path, FTP_directory as its destination and camera 5.
                         Assert.Equal((ftp + 1) Mod 100, Ftp_index_a_envoyer)
                         Assert.Equal(fichier, Ftp_fichier_source(ftp))
                         Assert.Equal("photos", Ftp_fichier_destination(ftp))
                         Assert.Equal(5, Ftp_num_cam(ftp))
                         Assert.Equal((lan + 1) Mod 100, Lan_index_a_envoyer)
                         ' The LAN destination is the directory, a backslash, "Webcam_" and the
                         ' camera number.
                         Assert.Equal("/tmp/lan\Webcam_5", Lan_fichier_destination(lan))
                         Assert.Equal(5, Lan_num_cam(lan))
                         Assert.Equal((mail + 1) Mod 100, Mail_index_a_envoyer)
                         Assert.Equal(fichier, Mail_fichier_source(mail))
                     Finally
                         ' Levelling each sent index with its to-send index keeps the entries
                         ' queued here from waiting for later tests.
                         Ftp_index_a_ete_envoye = Ftp_index_a_envoyer
                         Lan_index_a_ete_envoye = Lan_index_a_envoyer
                         Mail_index_a_ete_envoye = Mail_index_a_envoyer
                         fenetre.Dispose()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Pas_de_photo_sans_changement_ni_dans_le_masque_ni_pendant_le_delai_ni_sans_inactivite()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim fenetre As Webcam = Camera_de_test()
                     Try
                         ' A still picture.
                         Assert.False(Photo_prise(fenetre, Vide))
                         ' A small change counts only at a high sensitivity.
                         Assert.False(Photo_prise(fenetre, Intrus, Color.FromArgb(90, 120, 90)))
                         ' The block (90, 120, 90) differs from the (60, 90, 60) background by
                         ' only 30 per channel. At sensitivity 50 it gives no photo, and at 100 it
                         ' gives one; 50 is set back afterwards.
                         Ini_ecriture_integer(100, reglages.Mvm_sensibilite, 5)
                         Assert.True(Photo_prise(fenetre, Intrus, Color.FromArgb(90, 120, 90)))
                         Ini_ecriture_integer(50, reglages.Mvm_sensibilite, 5)
                         ' During the start delay.
                         reglages.Tempo_demarrage = 60000
                         ' With a start delay of 60000, motion gives no photo; the delay is
                         ' cleared right after.
                         Assert.False(Photo_prise(fenetre))
                         reglages.Tempo_demarrage = 0
                         ' Only when the PC has been idle long enough.
                         Ini_ecriture_bool(True, reglages.Tempo_si_inactif_, 5)
                         ' With the idle condition on and a threshold of 10, an idle duration of 2
                         ' blocks the photo and 12 allows it.
                         reglages.Tempo_inactivite = 10
                         Duree_inactivite = 2
                         Assert.False(Photo_prise(fenetre))
                         Duree_inactivite = 12
                         Assert.True(Photo_prise(fenetre))
                         Ini_ecriture_bool(False, reglages.Tempo_si_inactif_, 5)
                     Finally
                         ' Duree_inactivite is global, so it is reset even when an assertion
                         ' fails.
                         Duree_inactivite = 0
                         fenetre.Dispose()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Le_masque_trace_dans_Form_click_cache_la_partie_qui_bouge()
        Executer(Sub()
                     Demarrer()
                     Dim fenetre As Webcam = Camera_de_test()
                     ' Webcam_form_focus is pointed at the test window before Form_click is shown,
                     ' so its picture shows that window's last photo.
                     Dim declencheur As Form_click = Appli.MyProject.Forms.Form_click
                     Try
                         Assert.True(Photo_prise(fenetre))
                         Webcam_form_focus = fenetre
                         declencheur.Show()
                         Activer(declencheur)
                         ' The last photo is the mask's background, at 160 x 120.
                         Assert.Equal(New Size(160, 120), declencheur.Picture_masque.Image.Size)
                         ' Photos are 320 x 240 and the mask background is half that size. Intrus
                         ' therefore maps to 100..130 x 50..90, and (115, 70) lies inside the
                         ' white block.
                         Assert.True(CType(declencheur.Picture_masque.Image, Bitmap).GetPixel(115, 70).GetBrightness() > 0.8)
                         ' Intrus covers 100..130 x 50..90 at 160 x 120: drag over it.
                         Lever(declencheur.Picture_masque, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 96, 46, 0))
                         Lever(declencheur.Picture_masque, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 134, 94, 0))
                         Assert.False(Masque_(27, 17))
                         Cliquer(declencheur.OK)
                         ' Once OK applies the mask, the same block gives no photo. A block at
                         ' (10, 150) halves to 5..35 x 75..105, which is outside the drag, so it
                         ' still triggers.
                         Assert.False(Photo_prise(fenetre))
                         ' Outside the mask, motion still counts.
                         Assert.True(Photo_prise(fenetre, New Rectangle(10, 150, 60, 60)))
                         ' All clears the mask.
                         declencheur.Show()
                         Activer(declencheur)
                         ' B_clear empties the mask and OK applies it, so the original block
                         ' triggers again.
                         Cliquer(declencheur.B_clear)
                         Cliquer(declencheur.OK)
                         Assert.True(Photo_prise(fenetre))
                     Finally
                         ' Slot 5's mask file is removed, so later tests start without it.
                         File.Delete(Path.Combine(Repertoire_photos, "Masque_Cam5.txt"))
                         fenetre.Dispose()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Une_photo_periodique_suit_les_heures_et_la_periode()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim fenetre As Webcam = Camera_de_test()
                     ' Motion detection is off and periodic shots are on from 00:00 to 23:59 with
                     ' period 1, so only the clock can trigger a photo.
                     Ini_ecriture_bool(False, reglages.Mvm_detect, 5)
                     Ini_ecriture_bool(True, reglages.Hr_chck_period, 5)
                     Ini_ecriture_string("00:00", reglages.Hr_debut_, 5)
                     Ini_ecriture_string("23:59", reglages.Hr_fin_, 5)
                     Ini_ecriture_integer(1, reglages.HR_period_, 5)
                     Try
                         ' Re-initialised after the settings change, so the first frame gives a
                         ' photo at once.
                         fenetre.Init_detect_mvm()
                         fenetre.NewCaptureReady(Image_test(New Size(320, 240), Vide))
                         Dim premiere As String = fenetre.Info_camera.Last_file_saved
                         Assert.NotEqual("", premiere)
                         ' A second frame sent at once falls inside the period and keeps the same
                         ' file. One sent after a 1.1 s sleep is past the period and gets a new
                         ' file.
                         fenetre.NewCaptureReady(Image_test(New Size(320, 240), Vide))
                         Assert.Equal(premiere, fenetre.Info_camera.Last_file_saved)
                         Threading.Thread.Sleep(1100)
                         fenetre.NewCaptureReady(Image_test(New Size(320, 240), Vide))
                         Assert.NotEqual(premiere, fenetre.Info_camera.Last_file_saved)
                         ' Hours that leave now out.
                         Dim ailleurs As String = Now.AddHours(2).ToString("HH:mm")
                         ' Setting both start and end two hours ahead makes a one-minute window
                         ' that excludes now, so after re-initialising no frame is saved.
                         Ini_ecriture_string(ailleurs, reglages.Hr_debut_, 5)
                         Ini_ecriture_string(ailleurs, reglages.Hr_fin_, 5)
                         fenetre.Init_detect_mvm()
                         Dim derniere As String = fenetre.Info_camera.Last_file_saved
                         fenetre.NewCaptureReady(Image_test(New Size(320, 240), Vide))
                         Assert.Equal(derniere, fenetre.Info_camera.Last_file_saved)
                     Finally
                         ' Clearing the whole setting string turns periodic mode off for every
                         ' slot.
                         reglages.Hr_chck_period = Nothing
                         fenetre.Dispose()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub La_reduction_divise_la_photo_par_deux()
        Executer(Sub()
                     Demarrer()
                     Dim fenetre As Webcam = Camera_de_test()
                     ' With reduction on for slot 5, the 320 x 240 frame is saved at 160 x 120.
                     Ini_ecriture_bool(True, Appli.MySettings.Default.Out_reduction, 5)
                     Try
                         Assert.True(Photo_prise(fenetre))
                         Using photo As New Bitmap(fenetre.Info_camera.Last_file_saved)
                             Assert.Equal(New Size(160, 120), photo.Size)
                         End Using
                     Finally
                         Appli.MySettings.Default.Out_reduction = Nothing
                         fenetre.Dispose()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Un_nom_tenu_ouvert_est_saute_et_sans_nom_libre_la_photo_est_laissee()
        Executer(Sub()
                     Demarrer()
                     Dim fenetre As Webcam = Camera_de_test()
                     Dim tenus As New List(Of FileStream)
                     Try
                         ' Every name of camera 5 held open, as a sent mail's attachment holds it.
                         For i As Integer = 0 To 99
                             ' All hundred names, Cam5_0 to Cam5_99, are written with the five
                             ' bytes "envoi" and kept open for reading.
                             Dim nom As String = Path.Combine(Repertoire_photos, "Cam5_" & i & ".jpg")
                             File.WriteAllText(nom, "envoi")
                             tenus.Add(File.OpenRead(nom))
                         Next
                         ' With no name free, no photo is saved. Each held file still has its 5
                         ' bytes, so none was overwritten.
                         Assert.False(Photo_prise(fenetre))
                         Assert.True(tenus.All(Function(flux) flux.Length = 5))
                         ' Closing only Cam5_42 makes it the one name the next photo can take.
                         tenus(42).Dispose()
                         Assert.True(Photo_prise(fenetre))
                         Assert.Equal(Path.Combine(Repertoire_photos, "Cam5_42.jpg"), fenetre.Info_camera.Last_file_saved)
                     Finally
                         ' Streams are closed even on failure; otherwise the files would stay
                         ' locked for later tests.
                         tenus.ForEach(Sub(flux) flux.Dispose())
                         fenetre.Dispose()
                     End Try
                 End Sub)
    End Sub
End Class
