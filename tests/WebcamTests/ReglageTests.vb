''' <summary>
''' Drives Form_setting through its OK button and checks the settings it writes. It also checks the
''' camera windows it resizes, creates, places or closes, and the Run key it edits. Each test starts
''' the program first and restores the display settings it changed, since the dialog and the
''' settings are shared across tests.
''' </summary>
Public Class ReglageTests

    <Fact>
    Public Sub Chaque_taille_d_image_est_gardee_et_cochee()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim dialogue As Form_setting = Appli.MyProject.Forms.Form_setting
                     ' Buttons and sizes are paired by index. The largest, S1024, is 1024 x 780.
                     Dim boutons() As RadioButton = {dialogue.S320, dialogue.S480, dialogue.S640, dialogue.S800, dialogue.S1024}
                     Dim tailles() As Size = {New Size(320, 240), New Size(480, 360), New Size(640, 480), New Size(800, 600), New Size(1024, 780)}
                     reglages.Cam_visualisation = "Video"
                     ' Working down from the largest size, each choice must reach both the
                     ' Cam_ecran setting and camera 1's picture box, since Cam_visualisation is
                     ' "Video".
                     For i As Integer = 4 To 0 Step -1
                         dialogue.Show()
                         boutons(i).Checked = True
                         Cliquer(dialogue.OK)
                         Assert.Equal(tailles(i), reglages.Cam_ecran)
                         Assert.Equal(tailles(i), Objet_cam(1).PictureBox_cam.Size)
                         ' Another button is checked without pressing OK, for example S320 after
                         ' S1024. Showing the dialog again must re-check the saved one.
                         boutons((i + 1) Mod 5).Checked = True
                         dialogue.Show()
                         Assert.True(boutons(i).Checked)
                     Next
                     reglages.Cam_visualisation = "Tous"
                     ' Setting "Tous" back and calling Taille_objet re-lays camera 1 for the
                     ' following tests.
                     Objet_cam(1).Taille_objet()
                 End Sub)
    End Sub

    <Fact>
    Public Sub Les_reglages_du_programme_restent_apres_un_redemarrage()
        Executer(Sub()
                     Demarrer()
                     Dim reglages = Appli.MySettings.Default
                     Dim dialogue As Form_setting = Appli.MyProject.Forms.Form_setting
                     dialogue.Show()
                     dialogue.TextBox_utilisateur.Text = "Alice"
                     ' Index 1 of ComboBox1 means two cameras, as Nb_cam confirms after reloading.
                     dialogue.ComboBox1.SelectedIndex = 1
                     dialogue.PhotosControles.Checked = True
                     dialogue.Libre.Checked = True
                     ' Slot 2's stored position is top 50 and left 70. With the free layout, the
                     ' new window opens at X 70, Y 50.
                     Ini_ecriture_integer(50, reglages.Cam_top, 2)
                     Ini_ecriture_integer(70, reglages.Cam_left, 2)
                     Cliquer(dialogue.OK)
                     ' The free layout puts each window where it was left.
                     Assert.True(Objet_cam_exist(2))
                     Assert.Equal(New Point(70, 50), Objet_cam(2).Location)
                     ' Reload re-reads the stored settings, so the values checked below come from
                     ' what OK saved rather than from memory.
                     reglages.Reload()
                     Assert.Equal("Alice", reglages.Nom_utilisateur)
                     Assert.Equal(2, reglages.Nb_cam)
                     Assert.Equal("PhotosControles", reglages.Cam_visualisation)
                     Assert.Equal("Libre", reglages.Cam_disposition)
                     ' Back to one camera: the second window closes and its slot is freed.
                     dialogue.Show()
                     ' Index 0 for one camera, with Tous and Col1, closes window 2 and stores -1
                     ' in its Cam_select slot.
                     dialogue.ComboBox1.SelectedIndex = 0
                     dialogue.Tous.Checked = True
                     dialogue.Col1.Checked = True
                     Cliquer(dialogue.OK)
                     Assert.False(Objet_cam_exist(2))
                     Assert.Equal(-1, Ini_lecture_integer(reglages.Cam_select, 2))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Demarrer_avec_Windows_ecrit_et_retire_le_programme_de_la_cle_Run()
        Executer(Sub()
                     Demarrer()
                     Dim dialogue As Form_setting = Appli.MyProject.Forms.Form_setting
                     Dim nom As String = Appli.MyProject.Application.Info.AssemblyName
                     dialogue.Show()
                     ' Checking Start_on and pressing OK adds a value named after the assembly to
                     ' the current user's Run key, ending with its .exe name. Unchecking it and
                     ' pressing OK removes the value.
                     dialogue.Start_on.Checked = True
                     Cliquer(dialogue.OK)
                     Using cle = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                         Assert.EndsWith(nom & ".exe", CStr(cle.GetValue(nom)))
                     End Using
                     dialogue.Show()
                     dialogue.Start_on.Checked = False
                     Cliquer(dialogue.OK)
                     Using cle = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                         Assert.Null(cle.GetValue(nom))
                     End Using
                 End Sub)
    End Sub
End Class
