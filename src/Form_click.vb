' Per-camera trigger settings dialog: motion detection with sensitivity and an exclusion mask,
' start delay, inactivity delay, periodic capture hours, output channels and an alert sound. Each
' activation reloads every control from stored settings for the camera in Webcam_form_focus, keyed
' by its Numero_Objet_cam. A grey overlay on a 160x120 thumbnail of the last saved photo shows the
' Masque_ grid of 40x30 cells, one cell per 4x4 pixels. Left-button drags mark cells False. OK
' writes the settings and the grid, then calls Init_masque and Init_detect_mvm on the camera.
' Cancel only calls Init_detect_mvm.
Imports System.IO
Imports System.Media

Public Class Form_click

    Dim Num_Objet_cam As Integer
    ''' <summary>
    ''' X0/Y0 hold picture pixels after MouseDown, but cadrage rewrites X0/X1/Y0/Y1 in place, so
    ''' after a drag they hold cell indices.
    ''' </summary>
    Dim X0, X1, Y0, Y1 As Integer
    Dim La_webcam_choisi As Webcam


    Dim sound As SoundPlayer

    ''' <summary>
    ''' Handles Activated rather than Load, so every time the dialog comes back into focus its
    ''' controls are reloaded from stored settings.
    ''' </summary>
    Private Sub Form_declencheur_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


        La_webcam_choisi = Webcam_form_focus

        Num_Objet_cam = Me.La_webcam_choisi.Info_camera.Numero_Objet_cam

        TrackBar1.Value = Ini_lecture_integer(My.Settings.Mvm_sensibilite, Num_Objet_cam)
        Check_move.Checked = Ini_lecture_bool(My.Settings.Mvm_detect, Num_Objet_cam)

        Group_move.Enabled = Check_move.Checked

        ' The start delay is stored in milliseconds but shown in seconds: 5000 displays as "5",
        ' and OK multiplies by 1000 again.
        Tempo_demar.Text = My.Settings.Tempo_demarrage / 1000
        Tempo_inactivite.Text = My.Settings.Tempo_inactivite
        PC_inactif.Checked = Ini_lecture_bool(My.Settings.Tempo_si_inactif_, Num_Objet_cam)

        Check_periodique.Checked = Ini_lecture_bool(My.Settings.Hr_chck_period, Num_Objet_cam)
        Group_periodique.Enabled = Check_periodique.Checked

        H_debut.Text = Ini_lecture_string(My.Settings.Hr_debut_, Num_Objet_cam)
        H_fin.Text = Ini_lecture_string(My.Settings.Hr_fin_, Num_Objet_cam)
        H_periode.Text = Ini_lecture_string(My.Settings.HR_period_, Num_Objet_cam)

        Out_LAN.Checked = Ini_lecture_bool(My.Settings.Out_LAN, Num_Objet_cam)
        Out_FTP.Checked = Ini_lecture_bool(My.Settings.Out_FTP, Num_Objet_cam)
        Out_Mail.Checked = Ini_lecture_bool(My.Settings.Out_Mail, Num_Objet_cam)

        Out_Audio.Checked = Ini_lecture_bool(My.Settings.Out_Audio, Num_Objet_cam)
        Auto_Photo_reduction.Checked = Ini_lecture_bool(My.Settings.Out_reduction, Num_Objet_cam)


        Me.Text = La_webcam_choisi.Nom_camera.Text
        If Me.Text = "" Then Me.Text = "Camera " & Num_Objet_cam.ToString

        ' The overlay loop below reads Masque_ only after this call.
        Me.La_webcam_choisi.Init_masque()
        Charge_photo()

        ' Without a snapshot a blank 160x120 bitmap is used. Otherwise the displayed image object
        ' itself is painted over. Cell (10,5) covers pixels x 40–43 and y 20–23.
        Dim Bmap As New Bitmap(160, 120)
        If Me.Picture_masque.Image IsNot Nothing Then Bmap = Me.Picture_masque.Image

        ' Alpha 5 of 255 gives a nearly transparent grey. SetPixel replaces each pixel with this
        ' value instead of blending it.
        Dim Col As Color = Color.FromArgb(5, 130, 130, 130)

        For i = 0 To 39
            For j = 0 To 29
                If Masque_(i, j) = False Then
                    For a = 0 To 3
                        For b = 0 To 3
                            Bmap.SetPixel(4 * i + a, 4 * j + b, Col)
                        Next
                    Next

                End If
            Next
        Next

        Me.Picture_masque.Image = Bmap

        ' Captions come from the "Click" section of the language text, one key per control.
        Me.Text = Lecture_init("Click", "Starter")
        Me.Check_move.Text = Lecture_init("Click", "Check_move")
        Me.Sensitivity.Text = Lecture_init("Click", "Sensitivity")
        Me.Low.Text = Lecture_init("Click", "Low")
        Me.Standard.Text = Lecture_init("Click", "Standard")
        Me.High.Text = Lecture_init("Click", "High")
        Me.Tempo.Text = Lecture_init("Click", "Tempo")
        Me.PC_inactif.Text = Lecture_init("Click", "PC_inactif")
        Me.Delay_.Text = Lecture_init("Click", "Delay")
        Me.B_clear.Text = Lecture_init("Click", "B_clear")
        Me.Check_periodique.Text = Lecture_init("Click", "Check_periodique")
        Me.Hour_start.Text = Lecture_init("Click", "Hour_start")
        Me.Hour_end.Text = Lecture_init("Click", "Hour_end")
        Me.Periodicity.Text = Lecture_init("Click", "Periodicity")
        Me.Out_LAN.Text = Lecture_init("Click", "Out_LAN")
        Me.Out_FTP.Text = Lecture_init("Click", "Out_FTP")
        Me.Out_Mail.Text = Lecture_init("Click", "Out_Mail")
        Me.Out_Audio.Text = Lecture_init("Click", "Out_Audio")
        Me.Test_audio.Text = Lecture_init("Click", "Test_Audio")
        Me.Output.Text = Lecture_init("Click", "Output")
        Me.Auto_Photo_reduction.Text = Lecture_init("Click", "Auto_photo_reduction")
        Me.OK.Text = Lecture_init("Click", "OK")
        Me.Cancel.Text = Lecture_init("Click", "Cancel")

        Dim Folder As New System.IO.DirectoryInfo(System.IO.Directory.GetCurrentDirectory() & "\Sound")
        Dim sFiles As IO.FileInfo() = Folder.GetFiles("*.wav")

        Me.Box_audio.Items.Clear()
        If Not sFiles Is Nothing Then
            For Each File1 As System.IO.FileInfo In sFiles
                Me.Box_audio.Items.Add(File1.Name)
            Next
            ' The stored file name selects the matching entry among the .wav files just listed.
            Me.Box_audio.SelectedItem = Ini_lecture_string(My.Settings.Audio_file, Num_Objet_cam)
        End If


    End Sub

    ''' <summary>
    ''' Scales the last saved photo to 160x120 whatever its aspect ratio. A path of six characters
    ''' or fewer counts as no photo, and the picture is left as it was.
    ''' </summary>
    Sub Charge_photo()
        If La_webcam_choisi.Info_camera.Last_file_saved.Length <= 6 Then Exit Sub
        Dim Bmp_jpg As New Bitmap(La_webcam_choisi.Info_camera.Last_file_saved)
        Dim Bmp As New Bitmap(160, 120)

        Dim g2 As Graphics = Graphics.FromImage(Bmp)
        g2.DrawImage(Bmp_jpg, 0, 0, 160, 120)
        ' Released at once, so the snapshot's file is free again for the camera's next photos.
        g2.Dispose()
        Bmp_jpg.Dispose()
        Me.Picture_masque.Image = Bmp
    End Sub

    ''' <summary>
    ''' No setting and no mask file is written on this path. The form is only hidden, and detection
    ''' is reinitialised.
    ''' </summary>
    Private Sub Annuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Hide()
        La_webcam_choisi.Init_detect_mvm()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click


        Dim ficimage As String
        Dim i, j, m As Integer
        Dim fichier As StreamWriter

        Dim Repertoire_image As String
        Repertoire_image = Directory.GetCurrentDirectory & "\image"

        ' Camera 2 gives image\Masque_Cam2.txt. CreateText below replaces any earlier file.
        ficimage = Repertoire_image & "\" & "Masque_Cam" & La_webcam_choisi.Info_camera.Numero_Objet_cam.ToString & ".txt"


        Ini_ecriture_bool(Check_move.Checked, My.Settings.Mvm_detect, Num_Objet_cam)
        ' Sensitivity and start delay are saved only while motion detection is ticked; otherwise
        ' the stored values stay unchanged.
        If Check_move.Checked Then
            Ini_ecriture_integer(TrackBar1.Value, My.Settings.Mvm_sensibilite, Num_Objet_cam)
            ' Val reads leading digits only: "3s" gives 3000 ms. CInt rounds, so only whole
            ' seconds are kept.
            My.Settings.Tempo_demarrage = 1000 * CInt(Val(Tempo_demar.Text))
        End If

        ' Stored without a camera number, so it applies to every camera. An empty field gives 0.
        My.Settings.Tempo_inactivite = CInt(Val(Tempo_inactivite.Text))
        Ini_ecriture_bool(PC_inactif.Checked, My.Settings.Tempo_si_inactif_, Num_Objet_cam)

        Ini_ecriture_bool(Check_periodique.Checked, My.Settings.Hr_chck_period, Num_Objet_cam)

        If Check_periodique.Checked Then

            Ini_ecriture_string(H_debut.Text, My.Settings.Hr_debut_, Num_Objet_cam)
            Ini_ecriture_string(H_fin.Text, My.Settings.Hr_fin_, Num_Objet_cam)
            ' The period cannot go below Hr_periode_min. An empty or smaller entry, such as "",
            ' which gives 0, is raised to that minimum.
            m = CInt(Val(H_periode.Text))
            If m < My.Settings.Hr_periode_min Then m = My.Settings.Hr_periode_min
            Ini_ecriture_integer(m, My.Settings.HR_period_, Num_Objet_cam)

        End If

        fichier = File.CreateText(ficimage)

        For i = 0 To 39
            For j = 0 To 29
                fichier.WriteLine(Masque_(i, j))
            Next
        Next

        fichier.Close()

        ' Called only after the file is closed and complete.
        Me.La_webcam_choisi.Init_masque()

        Me.La_webcam_choisi.Init_detect_mvm()
        'Détection OUT

        Ini_ecriture_string(Box_audio.SelectedItem, My.Settings.Audio_file, Num_Objet_cam)
        Ini_ecriture_bool(Out_LAN.Checked, My.Settings.Out_LAN, Num_Objet_cam)
        Ini_ecriture_bool(Out_FTP.Checked, My.Settings.Out_FTP, Num_Objet_cam)
        Ini_ecriture_bool(Out_Mail.Checked, My.Settings.Out_Mail, Num_Objet_cam)
        Ini_ecriture_bool(Out_Audio.Checked, My.Settings.Out_Audio, Num_Objet_cam)
        Ini_ecriture_bool(Auto_Photo_reduction.Checked, My.Settings.Out_reduction, Num_Objet_cam)



        My.Settings.Save()

        ' Hidden, not closed, so the same instance is shown again and Activated reloads it.
        Me.Hide()

    End Sub

    Private Sub Check_move_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Keeps the motion settings group usable only while detection is ticked.
    ''' </summary>
    Private Sub Check_move_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_move.CheckedChanged
        Group_move.Enabled = Check_move.Checked
    End Sub

    Private Sub Check_periodique_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check_periodique.CheckedChanged
        Group_periodique.Enabled = Check_periodique.Checked
    End Sub

    Private Sub B_clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_clear.Click
        Dim i, j As Integer

        ' Reloading the snapshot, or a blank picture when there is none, removes the grey overlay
        ' before every cell is set back to True.
        Me.Picture_masque.Image = Nothing
        ' With no photo, Image stays Nothing, and the next drag starts on a blank bitmap.
        Charge_photo()
        For i = 0 To 39
            For j = 0 To 29
                Masque_(i, j) = True
            Next
        Next

    End Sub

    Private Sub Picture_masque_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture_masque.MouseDown

        ' Only the left button starts a selection. Other buttons leave the previous start point in
        ' X0/Y0.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            X0 = e.X
            Y0 = e.Y

            Label1.Text = X0.ToString & " " & Y0.ToString
        End If
    End Sub

    Private Sub Picture_masque_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture_masque.MouseUp
        Dim i, j, a, b As Integer

        If e.Button = Windows.Forms.MouseButtons.Left Then
            X1 = e.X
            Y1 = e.Y

            Label1.Text = X1.ToString & " " & Y1.ToString

            ' Clamps both corners to the picture and converts them to cell indices in ascending
            ' order. Dragging from (100,50) to (20,90) gives columns 5..25 and rows 12..22.
            cadrage(X0, X1, 159)
            cadrage(Y0, Y1, 119)

            Dim Bmap As New Bitmap(160, 120)
            ' Paints onto the current image. Reassigning it below makes the PictureBox show the
            ' change.
            If Me.Picture_masque.Image IsNot Nothing Then Bmap = Me.Picture_masque.Image

            Dim Col As Color = Color.FromArgb(5, 130, 130, 130)
            '' Calcul de l'image masque par carré de 4 pixels x 4 pixels
            For i = X0 To X1

                For j = Y0 To Y1

                    For a = 0 To 3
                        For b = 0 To 3
                            Bmap.SetPixel(4 * i + a, 4 * j + b, Col)
                        Next
                    Next
                    ' Both ends are inclusive, so a click without movement still marks one cell.
                    Masque_(i, j) = False
                Next
            Next

            Picture_masque.Image = Bmap

        End If
    End Sub


    ''' <summary>
    ''' The parameters are untyped, so they are Objects. Clamping to 0..zmax keeps the cell index at
    ''' 39 or 29 at most (159/4 floored). The swap lets the drag run in any direction.
    ''' </summary>
    Private Sub cadrage(ByRef z1, ByRef z2, ByVal zmax)

        z1 = Math.Max(0, z1)
        z2 = Math.Max(0, z2)
        z1 = Math.Min(zmax, z1)
        z2 = Math.Min(zmax, z2)

        z1 = Math.Floor(z1 / 4)
        z2 = Math.Floor(z2 / 4)
        Dim t As Integer
        If z2 < z1 Then
            t = z1
            z1 = z2
            z2 = t
        End If
    End Sub

    ''' <summary>
    ''' Every exception is swallowed. With nothing selected, or with a missing or unreadable file,
    ''' nothing plays and no message appears.
    ''' </summary>
    Private Sub Test_audio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Test_audio.Click
        Try
            ' SoundPlayer.Play plays asynchronously, so the click returns while the sound
            ' continues.
            sound = New SoundPlayer(System.IO.Directory.GetCurrentDirectory & "\Sound\" & Box_audio.SelectedItem.ToString)
            sound.Play()

        Catch ex As Exception


        End Try
    End Sub
End Class
