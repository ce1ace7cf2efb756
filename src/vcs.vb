' Main window of the program: it lives in the system tray, hides when minimized and comes back
' when the tray icon is double-clicked. Its menu opens the setting, FTP, mail, LAN and log
' windows. Its captions are reread through Fonctions.Lecture_init each time the window is
' activated. Picking an entry in Language_list stores the matching language file in
' My.Settings.Language. Both the Exit item and closing the form go through Fermeture, which saves
' the window and camera positions once and then ends the application.
Imports System.IO
Imports System.DirectoryServices

Public Class vcs

    Private Sub vcs_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires on every return to the window, not only at load, so the captions are
        ' reread after a language change made elsewhere.
        Init_Langue()
    End Sub

    Private Sub Init_Langue()
        'Placer la langue a lancer le programme
        Program.Text = Fonctions.Lecture_init("Main", "Program")
        Param_prog.Text = Fonctions.Lecture_init("Main", "Param_prog")
        Log.Text = Fonctions.Lecture_init("Main", "Log")
        Para_FTP.Text = Fonctions.Lecture_init("Main", "Para_FTP")
        Mail_settings.Text = Fonctions.Lecture_init("Main", "Mail_settings")
        Exit_.Text = Fonctions.Lecture_init("Main", "Exit")
        Language_list.Text = Fonctions.Lecture_init("Main", "Language")
        LANSettings.Text = Fonctions.Lecture_init("Main", "LAN_Settings")
    End Sub

    Private Sub vcs_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Fermeture()


    End Sub

    Private Sub vcs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Journal_on = True
        Directory.CreateDirectory(Repertoire_photos)
        Me.Text = SplashScreen1.ApplicationTitle.Text
        NotifyIcon1.Text = Me.Text
        Form_setting.Visible = False
        ' Show raises Form_setting's Load event and Hide removes it at once, so the form is loaded
        ' before Mise_en_page is called at the end of this method.
        Form_setting.Show()
        Form_setting.Hide()

        Me.Location = My.Settings.vcs_position
        Me.Size = My.Settings.vcs_size
        Form_send_photo.Show()
        Form_send_photo.Hide()


        ' Fichier_langue is set from the saved setting before Choix_langue and Init_Langue run, so
        ' the first captions come from the language chosen in the previous run.
        Fichier_langue = My.Settings.Language
        Choix_langue()
        Init_Langue()
        Form_setting.Mise_en_page()
    End Sub

    Private Sub NomUtilisateurToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Param_prog.Click
        Form_setting.Show()
        Form_setting.Visible = True

    End Sub


    Private Sub QuitterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_.Click
        Fermeture()
    End Sub

    Private Sub Fermeture()
        ' Mono's Application.Exit raises FormClosing again, which calls back here.
        Static fermeture_en_cours As Boolean
        If fermeture_en_cours Then Exit Sub
        fermeture_en_cours = True
        My.Settings.vcs_size = Me.Size
        My.Settings.vcs_position = Me.Location
        'Enregistrer la position
        Me.Left = My.Settings.vcs_position.Y

        ' Camera slots run from 1 to 9. Only slots where Objet_cam_exist is true have their Top
        ' and Left passed, with index i, to the Cam_top and Cam_left settings.
        For i As Integer = 1 To 9
            If Objet_cam_exist(i) Then
                Ini_ecriture_integer(Objet_cam(i).Top, My.Settings.Cam_top, i)
                Ini_ecriture_integer(Objet_cam(i).Left, My.Settings.Cam_left, i)
            End If
        Next

        ' Removed from the tray now: under Mono, a tray icon left to the finalizer ends the program
        ' with an exception once the display is closed.
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub


    Private Sub InformationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Form_send_photo.Show()
    End Sub


    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Under Mono, Show raises Resize while the window still reads Minimized, and vcs_Resize
        ' would hide it again, leaving a window on screen with a dead menu: the restore runs
        ' without that handler.
        RemoveHandler Me.Resize, AddressOf vcs_Resize
        Me.Show()
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        AddHandler Me.Resize, AddressOf vcs_Resize

    End Sub

    Private Sub vcs_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimizing sends the window to the tray, where only NotifyIcon1 can bring it back.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub


    Private Sub ParametresFTPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Para_FTP.Click
        Form_FTP.Show()
    End Sub


    Private Sub JournalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Log.Click
        Form_send_photo.Show()
    End Sub

    Private Sub Language_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Language_list.SelectedIndexChanged
        Dim directory_actuel As New DirectoryInfo(Repertoire_racine)
        Dim FI As FileInfo
        ' Only files named *.language.xml directly inside Repertoire_racine are candidates.
        Dim Liste_fichier() As FileInfo = directory_actuel.GetFiles("*.language.xml")
        Dim nom_langue_choisie As String = Language_list.SelectedItem

        If Liste_fichier Is Nothing = False Then
            ' Fichier_langue is pointed at each file in turn before General/Nom is read. When
            ' several files carry the chosen name, the last one wins. When none does,
            ' My.Settings.Language keeps its old value.
            For Each FI In Liste_fichier
                Fichier_langue = FI.Name
                Dim nom_langue As String = Lecture_init("General", "Nom")
                If nom_langue_choisie = nom_langue Then My.Settings.Language = Fichier_langue
            Next
        End If
        ' Restores Fichier_langue after the loop left it on the last file listed. It then names
        ' the matching file, or the previously saved one.
        Fichier_langue = My.Settings.Language
        Language_list.Text = nom_langue_choisie

    End Sub

    Private Sub Mail_settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mail_settings.Click
        Form_mail.Show()
    End Sub

    Private Sub LANSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LANSettings.Click
        Form_LAN.Show()
    End Sub

    Private Sub Program_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Program.MouseHover
        ' Choix_langue runs again every time the pointer rests on the Program menu.
        Choix_langue()
    End Sub
End Class
