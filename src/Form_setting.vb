' Settings dialog that loads the user name, camera view mode, layout, picture size and
' start-with-Windows flag from My.Settings whenever it becomes visible, and writes them back on
' OK. After saving, lancement_camera matches the open camera windows to the chosen count. It
' creates windows up to that count, disposes the rest and resets their stored selection, then
' places the windows from stored coordinates or in a grid of N columns. Mise_en_page then sizes
' the vcs parent around them. The start option is mirrored into the current user's Windows Run
' registry key.
Imports Microsoft.Win32
Public Class Form_setting
    Dim Nom_cam() As TextBox
    Dim Label_cam() As Label
    Dim Check_cam() As CheckBox
    ''' <summary>
    ''' Class-level loop counters shared by lancement_camera and Mise_en_page; in the grid layout J
    ''' also holds the slot of the previous window in the current row.
    ''' </summary>
    Dim I, J As Integer
    Dim Nb_cam As Integer
    ''' <summary>
    ''' Remaining Timer1 ticks in the wait that runs while a camera is being stopped; Timer1_Tick
    ''' counts it down.
    ''' </summary>
    Dim nbtick As Integer
    ''' <summary>
    ''' Picture sizes offered by the S320 to S1024 buttons; a stored Cam_ecran must equal one of
    ''' these width and height pairs exactly for a button to be preselected.
    ''' </summary>
    Dim T640 As New Size(640, 480)
    Dim T480 As New Size(480, 360)
    Dim T320 As New Size(320, 240)
    Dim T800 As New Size(800, 600)
    Dim T1024 As New Size(1024, 780)
    ''' <summary>
    ''' Runs each time the dialog is shown, not at each activation, so edits not yet saved stay while
    ''' the user visits another window. A setting string that matches none of the options leaves the
    ''' radio buttons as they were.
    ''' </summary>
    Private Sub Form_identite_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        TextBox_utilisateur.Text = My.Settings.Nom_utilisateur

        If My.Settings.Cam_visualisation = "Tous" Then
            Tous.Checked = True
        End If
        If My.Settings.Cam_visualisation = "Video" Then
            Video.Checked = True
        End If
        If My.Settings.Cam_visualisation = "VideoControles" Then
            VideoControles.Checked = True
        End If
        If My.Settings.Cam_visualisation = "Photos" Then
            Photos.Checked = True
        End If
        If My.Settings.Cam_visualisation = "PhotosControles" Then
            PhotosControles.Checked = True
        End If
        If My.Settings.Cam_disposition = "Col1" Then
            Col1.Checked = True
        End If
        If My.Settings.Cam_disposition = "Col2" Then
            Col2.Checked = True
        End If
        If My.Settings.Cam_disposition = "Col3" Then
            Col3.Checked = True
        End If
        If My.Settings.Cam_disposition = "Col4" Then
            Col4.Checked = True
        End If
        If My.Settings.Cam_disposition = "Libre" Then
            Libre.Checked = True
        End If
        ' Captions are fetched again through Lecture_init by section and key on every showing, so
        ' the dialog picks up whatever those lookups return at that moment.
        OK.Text = Lecture_init("Click", "OK")
        Cancel.Text = Lecture_init("Click", "Cancel")
        Label_user.Text = Lecture_init("Setting", "User")
        Me.Text = Lecture_init("Setting", "Form_setting")
        Nb_cam_max.Text = Lecture_init("Setting", "Nb_cam_max")
        Group_visu.Text = Lecture_init("Setting", "Group_visu")
        Video.Text = Lecture_init("Setting", "Video")
        VideoControles.Text = Lecture_init("Setting", "VideoControles")
        Tous.Text = Lecture_init("Setting", "All")
        Photos.Text = Lecture_init("Setting", "Photos")
        PhotosControles.Text = Lecture_init("Setting", "PhotosControles")
        Group_cameras.Text = Lecture_init("Setting", "Group_cameras")
        Col1.Text = Lecture_init("Setting", "Col1")
        Col2.Text = Lecture_init("Setting", "Col2")
        Col3.Text = Lecture_init("Setting", "Col3")
        Col4.Text = Lecture_init("Setting", "Col4")
        Libre.Text = Lecture_init("Setting", "Free")
        Start_on.Text = Lecture_init("Setting", "Start_on")
        Picture_size.Text = Lecture_init("Setting", "Picture_size")
        If My.Settings.Cam_ecran = T320 Then
            S320.Checked = True
        End If
        If My.Settings.Cam_ecran = T480 Then
            S480.Checked = True
        End If
        If My.Settings.Cam_ecran = T640 Then
            S640.Checked = True
        End If
        If My.Settings.Cam_ecran = T800 Then
            S800.Checked = True
        End If
        If My.Settings.Cam_ecran = T1024 Then
            S1024.Checked = True
        End If

        Start_on.Checked = My.Settings.Prog_start_windows

    End Sub
    ''' <summary>
    ''' Saves the dialog's choices, applies them to the camera windows, updates the Run registry
    ''' entry and persists everything.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        'ce programme enregistre les données 
        Dim apath As String
        My.Settings.Nom_utilisateur = TextBox_utilisateur.Text
        ' The dialog is hidden, not closed, and reused. Each showing reloads every field from
        ' My.Settings, so Cancel simply drops edits.
        Hide()
        ' Only a checked button writes its value, so if none in a group is checked the previous
        ' setting is kept.
        If Tous.Checked Then
            My.Settings.Cam_visualisation = "Tous"
        End If
        If Video.Checked Then
            My.Settings.Cam_visualisation = "Video"
        End If
        If VideoControles.Checked Then
            My.Settings.Cam_visualisation = "VideoControles"
        End If
        If Photos.Checked Then
            My.Settings.Cam_visualisation = "Photos"
        End If
        If PhotosControles.Checked Then
            My.Settings.Cam_visualisation = "PhotosControles"
        End If

        If Col1.Checked Then
            My.Settings.Cam_disposition = "Col1"
        End If
        If Col2.Checked Then
            My.Settings.Cam_disposition = "Col2"
        End If
        If Col3.Checked Then
            My.Settings.Cam_disposition = "Col3"
        End If
        If Col4.Checked Then
            My.Settings.Cam_disposition = "Col4"
        End If
        If Libre.Checked Then
            My.Settings.Cam_disposition = "Libre"
        End If


        If S320.Checked Then
            My.Settings.Cam_ecran = T320
        End If
        If S480.Checked Then
            My.Settings.Cam_ecran = T480
        End If
        If S800.Checked Then
            My.Settings.Cam_ecran = T800
        End If
        If S640.Checked Then
            My.Settings.Cam_ecran = T640
        End If
        If S1024.Checked Then
            My.Settings.Cam_ecran = T1024
        End If

        ' SelectedIndex is zero-based while the setting is a count, so index 2 stores 3 cameras.
        My.Settings.Nb_cam = ComboBox1.SelectedIndex + 1
        ' lancement_camera must follow the writes above because it reads Nb_cam and
        ' Cam_disposition from My.Settings. Mise_en_page comes after it because it measures the
        ' windows that lancement_camera has just placed.
        lancement_camera()
        Mise_en_page()
        Dim key As RegistryKey
        ' ajout d'une entrée "monApplication"=" c:\monapplication.exe" dans
        ' "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
        apath = My.Application.Info.DirectoryPath + "\" + My.Application.Info.AssemblyName + ".exe"
        ' Opened writable (True) because SetValue and DeleteValue both modify the key.
        key = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        If Start_on.Checked Then
            key.SetValue(My.Application.Info.AssemblyName, apath)
        Else
            ' Passing False makes a missing value no error, so unchecking works even if the entry
            ' was never written.
            key.DeleteValue(My.Application.Info.AssemblyName, False)
        End If
        key.Close()

        My.Settings.Prog_start_windows = Start_on.Checked
        ' Until Save, the assignments above exist only in memory for this run.
        My.Settings.Save()

    End Sub

    Private Sub Annuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Hide()
    End Sub

    ''' <summary>
    ''' Load runs once, on first showing, so the camera windows are matched to the stored count
    ''' before OK is ever pressed.
    ''' </summary>
    Private Sub Form_identite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        lancement_camera()

    End Sub
    ''' <summary>
    ''' Matches the nine camera slots to the allowed count, then positions the surviving windows
    ''' according to Cam_disposition.
    ''' </summary>
    Private Sub lancement_camera()

        Dim nbcol, nbligne, ligne, col, nbmax As Integer, nbcam_connect As Integer

        nbcam_connect = Dispositivos_video.VideoInputDevices.Count
        Me.ComboBox1.Items.Clear()
        Nb_cam = My.Settings.Nb_cam
        nbmax = Nb_cam
        ' The stored count is capped by the connected devices only when fewer than 9 are present,
        ' and is never below 1. Example: stored 4 with 2 devices gives nbmax 2, Nb_cam 2 and list
        ' items "1" and "2" with index 1 selected.
        If nbcam_connect < 9 Then nbmax = nbcam_connect
        If nbmax < 1 Then nbmax = 1
        If Nb_cam > nbmax Then Nb_cam = nbmax

        For J = 1 To nbmax
            Me.ComboBox1.Items.Add(J.ToString)
        Next
        Me.ComboBox1.SelectedIndex = Nb_cam - 1

        ' Slots 1 to 9 are fixed; Objet_cam_exist tracks which slots currently hold a window.
        For I = 1 To 9

            If I <= Nb_cam Then
                ' A new window is made an MDI child of vcs and told its slot number before it is
                ' shown.
                If Objet_cam_exist(I) = False Then
                    Objet_cam(I) = New Webcam()
                    Objet_cam(I).MdiParent = vcs
                    Objet_cam(I).Info_camera.Numero_Objet_cam = I
                    Objet_cam(I).Show()
                End If
                Objet_cam(I).Taille_objet()
                Objet_cam_exist(I) = True
            Else
                If Objet_cam_exist(I) = True Then
                    If Objet_cam(I).Info_camera.Camera_on = True Then
                        ' After Camera_on is cleared, the loop pumps messages with DoEvents until
                        ' Timer1 has ticked three times, then stops and disposes the capture.
                        ' Exceptions are swallowed, so the window is still disposed at the next
                        ' step.
                        Try
                            Objet_cam(I).Info_camera.Camera_on = False
                            nbtick = 3
                            Timer1.Enabled = True
                            While nbtick > 0
                                Application.DoEvents()
                            End While
                            Timer1.Enabled = False
                            Objet_cam(I).Info_camera.CaptureInfo.Stop()
                            Objet_cam(I).Info_camera.CaptureInfo.Dispose()
                        Catch ex As Exception
                        End Try
                    End If
                    Objet_cam(I).Dispose()
                End If

                Objet_cam_exist(I) = False

                ' A removed slot gets -1 and "-" stored as its selection and driver, and its name
                ' is reset to the default "Camera N".
                Ini_ecriture_integer(-1, My.Settings.Cam_select, I)
                Ini_ecriture_string("-", My.Settings.Cam_driver, I)

                Select Case I
                    Case 1
                        My.Settings.Nom_cam1 = "Camera 1"
                    Case 2
                        My.Settings.Nom_cam2 = "Camera 2"
                    Case 3
                        My.Settings.Nom_cam3 = "Camera 3"
                    Case 4
                        My.Settings.Nom_cam4 = "Camera 4"
                    Case 5
                        My.Settings.Nom_cam5 = "Camera 5"
                    Case 6
                        My.Settings.Nom_cam6 = "Camera 6"
                    Case 7
                        My.Settings.Nom_cam7 = "Camera 7"
                    Case 8
                        My.Settings.Nom_cam8 = "Camera 8"
                    Case 9
                        My.Settings.Nom_cam9 = "Camera 9"
                End Select

            End If

        Next

        nbligne = 0 : ligne = 0
        ' "Libre" restores each window's saved top and left; any other value is treated as "Col"
        ' followed by a column count.
        If My.Settings.Cam_disposition = "Libre" Then
            For I = 1 To 9
                If Objet_cam_exist(I) Then
                    Objet_cam(I).Top = Ini_lecture_integer(My.Settings.Cam_top, I)
                    Objet_cam(I).Left = Ini_lecture_integer(My.Settings.Cam_left, I)
                End If
            Next
        Else
            ' Substring(3) leaves the digit after "Col", which is converted to Integer, so "Col3"
            ' gives 3.
            nbcol = My.Settings.Cam_disposition.Substring(3)
            ' col is the 1-based column for the next window; J is 0 at the start of each row.
            col = 1 : J = 0
            For I = 1 To 9
                If Objet_cam_exist(I) Then
                    Objet_cam(I).Top = nbligne
                    If Objet_cam(I).Height > ligne Then
                        ligne = Objet_cam(I).Height
                    End If
                    If J > 0 Then
                        ' The left edge is the column index times the previous window's width, so
                        ' column 3 after a 320-wide window starts at 640.
                        Objet_cam(I).Left = (col - 1) * Objet_cam(J).Width
                    Else
                        Objet_cam(I).Left = 0
                    End If
                    J = I
                    ' When a row fills, the next row starts lower by ligne, the greatest height
                    ' seen so far. With 2 columns and three windows 240 high, windows 1 and 2 sit
                    ' at top 0 and window 3 at top 240, left 0.
                    If col = nbcol Then
                        col = 1
                        J = 0
                        nbligne = nbligne + ligne
                    Else
                        col = col + 1
                    End If

                    Objet_cam(I).BringToFront()

                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Resizes vcs so its client area just covers the right-most and bottom-most edges of the
    ''' existing camera windows.
    ''' </summary>
    Public Sub Mise_en_page()
        Dim tmp, taille_y, taille_x As Integer, X As Size

        X = New Size()
        taille_x = 0 : taille_y = 0
        For I = 1 To 9
            If Objet_cam_exist(I) Then
                Objet_cam(I).Taille_objet()
                tmp = Objet_cam(I).Top + Objet_cam(I).Height
                If tmp > taille_y Then taille_y = tmp
                tmp = Objet_cam(I).Left + Objet_cam(I).Width
                If tmp > taille_x Then taille_x = tmp
            End If
        Next
        ' The 100 and 30 margins are first guesses for the window border and title bar; the block
        ' below corrects them.
        vcs.Height = taille_y + 100
        vcs.Width = taille_x + 30
        ' Docking window 1 to Fill makes its size equal to the parent's client area, so the gap
        ' between that size and the content extent is removed. Example: extent 480 high, vcs 580,
        ' filled height 520 gives 580 - 40 = 540. The dock and original size are then restored.
        If Objet_cam_exist(1) Then
            X = Objet_cam(1).Size
            Objet_cam(1).Dock = DockStyle.Fill
            vcs.Height = vcs.Height - (Objet_cam(1).Height - taille_y)
            vcs.Width = vcs.Width - (Objet_cam(1).Width - taille_x)
            Objet_cam(1).Dock = DockStyle.None
            Objet_cam(1).Size = X
        End If

    End Sub

    ''' <summary>
    ''' Each tick shortens the wait loop in lancement_camera by one.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        nbtick = nbtick - 1
    End Sub

    Private Sub Form_setting_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
End Class
