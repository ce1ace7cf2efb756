Imports System.IO
Imports DirectX.Capture

Public Class Webcam

    ''' <summary>
    ''' What the window knows of its camera; callers set the fields through Info_camera.
    ''' </summary>
    Public Class Camera_info
        Public Numero_Objet_cam As Integer      'Emplacement de 1 à 9
        Public Camera_on As Boolean
        Public Camera As Filter
        Public CaptureInfo As Capture
        Public Resolution As Size
        Public Last_file_saved As String = ""
    End Class

    Public Info_camera As New Camera_info

    ' Réglages de déclenchement, relus par Init_detect_mvm
    Dim Masque_cam(39, 29) As Boolean
    Dim Mvm_on, Si_inactif, Periodique As Boolean
    Dim Seuil, Periode As Integer
    Dim H_debut, H_fin As TimeSpan
    Dim Depart, Derniere_periodique As Date
    Dim Precedente(,) As Integer
    Dim Num_photo As Integer
    Dim Taille_voulue As Size

    Private Sub Webcam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Nom_camera.Text = My.Settings.Item("Nom_cam" & Info_camera.Numero_Objet_cam)
        Taille_objet()
        ' The camera chosen before starts again at its stored resolution.
        Select_cam.choix_camera(Me, Ini_lecture_integer(My.Settings.Cam_select, Info_camera.Numero_Objet_cam), True)
        Init_masque()
        Init_detect_mvm()
    End Sub

    Private Sub Webcam_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Webcam_form_focus = Me
    End Sub

    Private Sub Nom_camera_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nom_camera.TextChanged
        Text = Nom_camera.Text
        My.Settings.Item("Nom_cam" & Info_camera.Numero_Objet_cam) = Nom_camera.Text
    End Sub

    Private Sub Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settings.Click
        Webcam_form_focus = Me
        Select_cam.Show()
    End Sub

    Private Sub Starter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Starter.Click
        Webcam_form_focus = Me
        Form_click.Show()
    End Sub

    Private Sub Title_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Title.Click
        Webcam_form_focus = Me
        ' Montre swaps the title colours of this camera's photos.
        Ini_ecriture_bool(Not Ini_lecture_bool(My.Settings.Date_col_inv, Info_camera.Numero_Objet_cam), My.Settings.Date_col_inv, Info_camera.Numero_Objet_cam)
    End Sub

    ''' <summary>
    ''' Lays the window out for Cam_visualisation, pictures at Cam_ecran; the window takes the size
    ''' of what it shows.
    ''' </summary>
    Public Sub Taille_objet()
        Dim ecran As Size = My.Settings.Cam_ecran
        Dim vue As String = My.Settings.Cam_visualisation
        Dim video As Boolean = (vue = "Tous" Or vue = "Video" Or vue = "VideoControles")
        Dim photo As Boolean = (vue = "Tous" Or vue = "Photos" Or vue = "PhotosControles")
        Dim largeur As Integer = 0

        PictureBox_cam.Visible = video
        PictureBox_cam.SetBounds(0, 0, ecran.Width, ecran.Height)
        If video Then largeur = ecran.Width
        PictureBox_photo.Visible = photo
        PictureBox_photo.SetBounds(largeur, 0, ecran.Width, ecran.Height)
        If photo Then largeur += ecran.Width
        Controles.Visible = (vue = "Tous" Or vue = "VideoControles" Or vue = "PhotosControles")
        Controles.SetBounds(0, ecran.Height, largeur, Controles.Height)
        Taille_voulue = Size.Empty
        ClientSize = New Size(largeur, ecran.Height + If(Controles.Visible, Controles.Height, 0))
        Taille_voulue = Size
    End Sub

    ''' <summary>
    ''' Under Mono a late window message can bring back the size that Mise_en_page's docking gave
    ''' the window; undocked, it keeps the size of what it shows.
    ''' </summary>
    Private Sub Webcam_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Dock = DockStyle.None And Not Taille_voulue.IsEmpty And Size <> Taille_voulue Then Size = Taille_voulue
    End Sub

    ''' <summary>
    ''' Reads image\Masque_CamN.txt, cell (i, j) on line i*30+j, into Masque_ and into this
    ''' window's own copy; every cell True when there is no file.
    ''' </summary>
    Public Sub Init_masque()
        Dim fichier As String = Path.Combine(Repertoire_photos, "Masque_Cam" & Info_camera.Numero_Objet_cam & ".txt")
        Dim lignes() As String = Nothing
        If File.Exists(fichier) Then lignes = File.ReadAllLines(fichier)
        For i As Integer = 0 To 39
            For j As Integer = 0 To 29
                Masque_(i, j) = (lignes Is Nothing OrElse i * 30 + j >= lignes.Length OrElse lignes(i * 30 + j).Trim() <> "False")
                Masque_cam(i, j) = Masque_(i, j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reloads this camera's trigger settings and starts detection again: the previous frame is
    ''' forgotten and the start delay counts from now.
    ''' </summary>
    Public Sub Init_detect_mvm()
        Dim n As Integer = Info_camera.Numero_Objet_cam
        Mvm_on = Ini_lecture_bool(My.Settings.Mvm_detect, n)
        ' Sensitivity 0 (low) to 100 (high): the higher, the smaller the change that counts.
        Seuil = 5 + 100 - Ini_lecture_integer(My.Settings.Mvm_sensibilite, n)
        Si_inactif = Ini_lecture_bool(My.Settings.Tempo_si_inactif_, n)
        Periodique = Ini_lecture_bool(My.Settings.Hr_chck_period, n)
        If Not TimeSpan.TryParse(Ini_lecture_string(My.Settings.Hr_debut_, n), H_debut) Then Periodique = False
        If Not TimeSpan.TryParse(Ini_lecture_string(My.Settings.Hr_fin_, n), H_fin) Then Periodique = False
        Periode = Ini_lecture_integer(My.Settings.HR_period_, n)
        Precedente = Nothing
        Depart = Now
        Derniere_periodique = Date.MinValue
    End Sub

    Private Sub Timer_capture_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_capture.Tick
        If Info_camera.Camera_on Then Info_camera.CaptureInfo.CaptureFrame()
    End Sub

    ''' <summary>
    ''' FrameCaptureComplete handler: takes a photo on motion or when the period is due.
    ''' </summary>
    Public Sub NewCaptureReady(ByVal Frame As Bitmap)
        Dim declenche As Boolean = False
        If Mvm_on Then declenche = Mouvement(Frame)
        If Periodique Then
            ' To the minute, as the hours are set: an end at 20:00 takes the whole minute 20:00.
            Dim heure As New TimeSpan(Now.Hour, Now.Minute, 0)
            If heure >= H_debut And heure <= H_fin And (Now - Derniere_periodique).TotalSeconds >= Periode Then
                Derniere_periodique = Now
                declenche = True
            End If
        End If
        If declenche Then Prise_photo(Frame)
        Frame.Dispose()
    End Sub

    ''' <summary>
    ''' Compares each 4 x 4 cell's mean brightness of the frame at 160 x 120 with the previous
    ''' frame's, in the cells the mask leaves True, once the start delay is over and, when asked,
    ''' the PC has been idle long enough.
    ''' </summary>
    Private Function Mouvement(ByVal Frame As Bitmap) As Boolean
        Dim cellules(39, 29) As Integer
        Dim detecte As Boolean = False
        Using reduite As New Bitmap(Frame, 160, 120)
            For i As Integer = 0 To 39
                For j As Integer = 0 To 29
                    Dim somme As Integer = 0
                    For a As Integer = 0 To 3
                        For b As Integer = 0 To 3
                            Dim c As Color = reduite.GetPixel(4 * i + a, 4 * j + b)
                            somme += CInt(c.R) + c.G + c.B
                        Next
                    Next
                    cellules(i, j) = somme \ 48
                Next
            Next
        End Using
        If Precedente IsNot Nothing And (Now - Depart).TotalMilliseconds >= My.Settings.Tempo_demarrage _
           And (Not Si_inactif OrElse Duree_inactivite >= My.Settings.Tempo_inactivite) Then
            For i As Integer = 0 To 39
                For j As Integer = 0 To 29
                    If Masque_cam(i, j) And Math.Abs(cellules(i, j) - Precedente(i, j)) > Seuil Then detecte = True
                Next
            Next
        End If
        Precedente = cellules
        Return detecte
    End Function

    ''' <summary>
    ''' Stamps the frame, saves it in Repertoire_photos and queues it to this camera's outputs.
    ''' </summary>
    Private Sub Prise_photo(ByVal Frame As Bitmap)
        Dim n As Integer = Info_camera.Numero_Objet_cam
        Dim photo As New Bitmap(Frame)
        Dim fond As Color = My.Settings.Titre_Backcolor
        Dim avant As Color = My.Settings.Titre_Forecolor
        ' Swapped as Montre swaps the clock's colours.
        If Ini_lecture_bool(My.Settings.Date_col_inv, n) Then
            fond = My.Settings.Titre_Forecolor
            avant = My.Settings.Titre_Backcolor
        End If
        Using g As Graphics = Graphics.FromImage(photo), police As New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold), _
              pinceau_fond As New SolidBrush(fond), pinceau As New SolidBrush(avant)
            Dim texte As String = Nom_camera.Text & " - " & Now.ToString
            g.DrawString(texte, police, pinceau_fond, 44, 14)
            g.DrawString(texte, police, pinceau, 45, 15)
        End Using
        Montre(photo, 22, 22, n)
        If Ini_lecture_bool(My.Settings.Out_reduction, n) Then
            Dim reduite As New Bitmap(photo, photo.Width \ 2, photo.Height \ 2)
            photo.Dispose()
            photo = reduite
        End If

        ' Names come back after 100 photos; each queue holds fewer than 100. A name whose file is
        ' still held open elsewhere (a mail being sent attaches it) is passed over, and left whole
        ' (Mono's FileMode.Create empties it before it fails); with none free, the photo is dropped
        ' and the camera runs on.
        Dim fichier As String = ""
        Dim flux As FileStream = Nothing
        For essai As Integer = 1 To 100
            Num_photo = (Num_photo + 1) Mod 100
            fichier = Path.Combine(Repertoire_photos, "Cam" & n & "_" & Num_photo & ".jpg")
            Try
                flux = New FileStream(fichier, FileMode.OpenOrCreate)
                flux.SetLength(0)
                Exit For
            Catch ex As IOException
            End Try
        Next
        If flux Is Nothing Then
            photo.Dispose()
            Exit Sub
        End If
        Using flux
            photo.Save(flux, Imaging.ImageFormat.Jpeg)
        End Using
        Info_camera.Last_file_saved = fichier
        Dim ancienne As Image = PictureBox_photo.Image
        PictureBox_photo.Image = photo
        If ancienne IsNot Nothing Then ancienne.Dispose()
        Article_("Photo Webcam : " & n & " - " & Path.GetFileName(fichier))

        If Ini_lecture_bool(My.Settings.Out_FTP, n) And Ftp_autorise Then
            Ftp_fichier_source(Ftp_index_a_envoyer) = fichier
            Ftp_fichier_destination(Ftp_index_a_envoyer) = My.Settings.FTP_directory
            Ftp_num_cam(Ftp_index_a_envoyer) = n
            Ftp_index_a_envoyer = (Ftp_index_a_envoyer + 1) Mod 100
        End If
        If Ini_lecture_bool(My.Settings.Out_LAN, n) Then
            Lan_fichier_source(Lan_index_a_envoyer) = fichier
            Lan_fichier_destination(Lan_index_a_envoyer) = My.Settings.LAN_directory & "\Webcam_" & n
            Lan_num_cam(Lan_index_a_envoyer) = n
            Lan_index_a_envoyer = (Lan_index_a_envoyer + 1) Mod 100
        End If
        If Ini_lecture_bool(My.Settings.Out_Mail, n) Then
            Mail_fichier_source(Mail_index_a_envoyer) = fichier
            Mail_index_a_envoyer = (Mail_index_a_envoyer + 1) Mod 100
        End If
        If Ini_lecture_bool(My.Settings.Out_Audio, n) Then
            Try
                Dim son As New Media.SoundPlayer(Directory.GetCurrentDirectory & "\Sound\" & Ini_lecture_string(My.Settings.Audio_file, n))
                son.Play()
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
