''' <summary>
''' Exercises the camera windows and their dialogs through the real forms. Each test hands Executer
''' a body that first calls Demarrer, then clicks through Cliquer and Activer and reads results back
''' with the Ini_lecture helpers on the shared Appli.MySettings.Default. The video devices are the
''' subfolders of the cameras folder in the current directory. Index 0 is "Moving scene" and index 1
''' is "Still scene". Because the settings object and the Select_cam and Form_click forms are
''' shared, several tests undo what they change in Finally blocks or at the end of the body.
''' </summary>
Public Class CameraTests

    <Fact>
    Public Sub Choisir_une_camera_la_demarre_a_sa_taille_et_garde_le_choix()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim fenetre As Webcam = Objet_cam(1)
                     ' Clearing the focus first means the Assert.Same below can only pass if
                     ' Settings_Click set it, not an earlier activation.
                     Webcam_form_focus = Nothing
                     Cliquer(fenetre.Settings)
                     Assert.Same(fenetre, Webcam_form_focus)
                     Dim choix As Select_cam = Appli.MyProject.Forms.Select_cam
                     Assert.True(choix.Visible)
                     Activer(choix)
                     ' These names are the device folders, sorted in ordinal order as Filters
                     ' lists them, so "M" comes before "S" and the combo index equals the device
                     ' index used by choix_camera.
                     Assert.Equal(New Object() {"Moving scene", "Still scene"}, choix.ComboBox1.Items.Cast(Of Object).ToArray())
                     ' Slot 1's stored resolution is written before the choice so that
                     ' choix_camera applies 640 x 480, one of the two sizes Capture.Tailles
                     ' offers; setting any other FrameSize throws.
                     Ini_ecriture_integer(640, reglages.Cam_resol_x, 1)
                     Ini_ecriture_integer(480, reglages.Cam_resol_y, 1)
                     choix.choix_camera(fenetre, 0, True)
                     Assert.True(fenetre.Info_camera.Camera_on)
                     Assert.Equal("Moving scene", fenetre.Info_camera.Camera.Name)
                     Assert.Equal(New Size(640, 480), fenetre.Info_camera.CaptureInfo.FrameSize)
                     ' Choosing device 0 stores its index in Cam_select and its name in
                     ' Cam_driver, both in slot 1 only.
                     Assert.Equal(0, Ini_lecture_integer(reglages.Cam_select, 1))
                     Assert.Equal("Moving scene", Ini_lecture_string(reglages.Cam_driver, 1))
                     Assert.True(fenetre.Starter.Enabled And fenetre.Title.Enabled)
                     ' The device's frames reach the live picture.
                     Assert.True(Attendre(Function() fenetre.PictureBox_cam.Image IsNot Nothing, 3))
                     ' A device that gives no picture: the camera is off and the log says why.
                     Dim image As String = Path.Combine(Directory.GetCurrentDirectory(), "cameras", "Still scene", "frame1.png")
                     ' The renamed file no longer has an image extension, so Capture's constructor
                     ' should find no picture for Still scene and throw. The Finally restores the
                     ' file even if choix_camera throws, so later tests still find the device.
                     File.Move(image, image & ".hors")
                     Try
                         choix.choix_camera(fenetre, 1, True)
                     Finally
                         File.Move(image & ".hors", image)
                     End Try
                     Assert.False(fenetre.Info_camera.Camera_on)
                     ' The error line in the log names the slot number, here 1.
                     Assert.Contains("*** Error on camera 1 : ", journal_contenu)
                     ' Device 0 is chosen again so window 1 ends with a running camera, since
                     ' later tests use Objet_cam(1).
                     choix.choix_camera(fenetre, 0, True)
                     Cliquer(choix.Cancel)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Une_camera_reprend_son_nom_et_son_appareil_au_demarrage()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     ' Slot 4's choice of device 1 at 320 x 240 must be stored before Show,
                     ' because Webcam_Load reads Cam_select for its slot and calls choix_camera
                     ' when the window first loads.
                     Ini_ecriture_integer(1, reglages.Cam_select, 4)
                     Ini_ecriture_integer(320, reglages.Cam_resol_x, 4)
                     Ini_ecriture_integer(240, reglages.Cam_resol_y, 4)
                     Dim fenetre As New Webcam
                     ' The slot number must be set before Show, because Load builds the setting
                     ' names, such as "Nom_cam" & 4, from it.
                     fenetre.Info_camera.Numero_Objet_cam = 4
                     Try
                         fenetre.Show()
                         ' Nom_camera_TextChanged copies the text into Nom_cam4 at once, with no
                         ' save needed.
                         fenetre.Nom_camera.Text = "Garage"
                         Assert.Equal("Garage", reglages.Nom_cam4)
                         ' The Save then Reload round trip checks that the name survives storage;
                         ' MySettings' SettingsSaving handler rewrites every value before the
                         ' save.
                         reglages.Save()
                         reglages.Reload()
                         Assert.Equal("Garage", reglages.Nom_cam4)
                         Assert.True(fenetre.Info_camera.Camera_on)
                         Assert.Equal("Still scene", fenetre.Info_camera.Camera.Name)
                         Assert.Equal(New Size(320, 240), fenetre.Info_camera.Resolution)
                     Finally
                         ' The capture is disposed by hand before the window, which stops its
                         ' preview timer and frees its bitmaps.
                         fenetre.Info_camera.CaptureInfo.Dispose()
                         fenetre.Dispose()
                     End Try
                     ' A device that another window holds is not opened twice: a window without a
                     ' camera stays without, and one whose camera runs keeps it.
                     Dim seconde As New Webcam
                     Dim choix As Select_cam = Appli.MyProject.Forms.Select_cam
                     seconde.Info_camera.Numero_Objet_cam = 5
                     Ini_ecriture_integer(320, reglages.Cam_resol_x, 5)
                     Ini_ecriture_integer(240, reglages.Cam_resol_y, 5)
                     ' Slot 2 is marked as an open window whose Cam_select holds device 1, so
                     ' device 1 counts as held and slot 5, which has no camera yet, must not open
                     ' it.
                     Ini_ecriture_integer(1, reglages.Cam_select, 2)
                     Objet_cam_exist(2) = True
                     Try
                         choix.choix_camera(seconde, 1, True)
                         Assert.False(seconde.Info_camera.Camera_on)
                         ' Moving slot 2 to device 0 frees device 1. Choosing 1 then opens it, and
                         ' the later choice of the now-held device 0 must leave that camera
                         ' running, so its name stays Still scene.
                         Ini_ecriture_integer(0, reglages.Cam_select, 2)
                         choix.choix_camera(seconde, 1, True)
                         choix.choix_camera(seconde, 0, True)
                         Assert.True(seconde.Info_camera.Camera_on)
                         Assert.Equal("Still scene", seconde.Info_camera.Camera.Name)
                     Finally
                         Objet_cam_exist(2) = False
                         ' Besides clearing the held mark, slots 2 and 5 get -1, an index below
                         ' every device, so later tests do not see these choices.
                         Ini_ecriture_integer(-1, reglages.Cam_select, 2)
                         Ini_ecriture_integer(-1, reglages.Cam_select, 5)
                         ' CaptureInfo can still be Nothing here if the test failed before any
                         ' device opened, hence the null-conditional call.
                         seconde.Info_camera.CaptureInfo?.Dispose()
                         seconde.Dispose()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub La_fenetre_camera_suit_le_mode_de_vue_et_la_taille_d_image()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim fenetre As Webcam = Objet_cam(1)
                     ' The expected flags mirror Taille_objet's Or tests. Video shows for Tous,
                     ' Video and VideoControles; photo shows for Tous, Photos and PhotosControles;
                     ' controls show for Tous and the two Controles modes.
                     Dim modes() As String = {"Tous", "Video", "VideoControles", "Photos", "PhotosControles"}
                     Dim video() As Boolean = {True, True, True, False, False}
                     Dim photo() As Boolean = {True, False, False, True, True}
                     Dim controles() As Boolean = {True, False, True, False, True}
                     reglages.Cam_ecran = New Size(480, 360)
                     Try
                         For i As Integer = 0 To 4
                             reglages.Cam_visualisation = modes(i)
                             fenetre.Taille_objet()
                             Assert.Equal(video(i), fenetre.PictureBox_cam.Visible)
                             Assert.Equal(photo(i), fenetre.PictureBox_photo.Visible)
                             Assert.Equal(controles(i), fenetre.Controles.Visible)
                             ' Mono's tool window frame may add a few pixels.
                             Dim largeur As Integer = If(video(i) And photo(i), 960, 480)
                             Dim hauteur As Integer = 360 + If(controles(i), fenetre.Controles.Height, 0)
                             Assert.InRange(fenetre.ClientSize.Width, largeur, largeur + 4)
                             Assert.InRange(fenetre.ClientSize.Height, hauteur, hauteur + 4)
                         Next
                     Finally
                         ' The test restores 320 x 240 and Tous, then lays window 1 out again so
                         ' its size matches those settings for the tests that follow.
                         reglages.Cam_ecran = New Size(320, 240)
                         reglages.Cam_visualisation = "Tous"
                         fenetre.Taille_objet()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub Starter_ouvre_les_reglages_de_declenchement_de_sa_camera()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim fenetre As Webcam = Objet_cam(1)
                     Dim declencheur As Form_click = Appli.MyProject.Forms.Form_click
                     Cliquer(fenetre.Starter)
                     Assert.Same(fenetre, Webcam_form_focus)
                     Assert.True(declencheur.Visible)
                     Activer(declencheur)
                     Assert.Equal("Trigger", declencheur.Text)
                     declencheur.Check_move.Checked = True
                     declencheur.TrackBar1.Value = 80
                     declencheur.Tempo_demar.Text = "3"
                     declencheur.Out_FTP.Checked = True
                     ' The checks below show that OK writes Mvm_detect, Mvm_sensibilite and
                     ' Out_FTP into slot 1 only, since Out_FTP of slot 2 stays False.
                     Cliquer(declencheur.OK)
                     Assert.False(declencheur.Visible)
                     Assert.True(Ini_lecture_bool(reglages.Mvm_detect, 1))
                     Assert.Equal(80, Ini_lecture_integer(reglages.Mvm_sensibilite, 1))
                     ' The start delay is one setting for all cameras rather than a slot string,
                     ' and it is stored in milliseconds, the unit Mouvement compares it with: 3
                     ' seconds becomes 3000.
                     Assert.Equal(3000, reglages.Tempo_demarrage)
                     Assert.True(Ini_lecture_bool(reglages.Out_FTP, 1))
                     Assert.False(Ini_lecture_bool(reglages.Out_FTP, 2))
                     ' Cancel leaves the stored settings as they were.
                     Cliquer(fenetre.Starter)
                     Activer(declencheur)
                     ' On reopening, the dialog shows slot 1's stored value, so the checkbox is
                     ' checked again. Cancel then leaves the stored True untouched.
                     Assert.True(declencheur.Out_FTP.Checked)
                     declencheur.Out_FTP.Checked = False
                     Cliquer(declencheur.Cancel)
                     Assert.True(Ini_lecture_bool(reglages.Out_FTP, 1))
                     ' An empty start delay is no delay.
                     Cliquer(fenetre.Starter)
                     Activer(declencheur)
                     declencheur.Tempo_demar.Text = ""
                     Cliquer(declencheur.OK)
                     Assert.Equal(0, reglages.Tempo_demarrage)
                     ' Setting these to Nothing clears every slot at once. Ini_lecture_bool then
                     ' reads "" as False, so later tests start with motion detection and FTP off.
                     reglages.Mvm_detect = Nothing
                     reglages.Out_FTP = Nothing
                     ' Title swaps the colours of this camera's title.
                     Cliquer(fenetre.Title)
                     Assert.True(Ini_lecture_bool(reglages.Date_col_inv, 1))
                     Assert.False(Ini_lecture_bool(reglages.Date_col_inv, 2))
                     Cliquer(fenetre.Title)
                     Assert.False(Ini_lecture_bool(reglages.Date_col_inv, 1))
                 End Sub)
    End Sub
End Class
