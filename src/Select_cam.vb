' Lets the user pick a video input device for the webcam window that has focus and opens a capture
' on it. Activated fills the list from the device collection and preselects the index stored for
' that window's slot. OK hands the choice to choix_camera, then shows vcs and starts detection on
' the same window. choix_camera refuses a device that another open window already holds. Otherwise
' it replaces the window's capture, stores the resolution and selection in settings, hooks the
' frame event and enables the window's controls.
Imports DirectX.Capture

Public Class Select_cam
    ''' <summary>
    ''' Set on each activation from Webcam_form_focus, so OK works on the window that had focus when
    ''' the dialog last came forward.
    ''' </summary>
    Dim La_webcam_choisi As Webcam

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()

        ' Passing False makes choix_camera open the device's property page rather than apply the
        ' stored resolution silently.
        choix_camera(La_webcam_choisi, ComboBox1.SelectedIndex, False)

        vcs.Show()
        ' This runs whether or not choix_camera switched devices, so it may act on the window's
        ' previous capture.
        La_webcam_choisi.Init_detect_mvm()

        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' Cancel skips choix_camera, so the stored selection and the running capture stay as they
        ' were.
        Me.Close()
        vcs.Show()
    End Sub

    Private Sub Select_cam_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Index_driver As Integer
        Dim Index As Short
        Dim A_filtre As Filter
        Dim Taille As Drawing.Size

        La_webcam_choisi = Webcam_form_focus
        ' The stored selection is keyed by the window's slot number.
        Index_driver = Ini_lecture_integer(My.Settings.Cam_select, La_webcam_choisi.Info_camera.Numero_Objet_cam)

        ComboBox1.Items.Clear()

        ' Example: a stored index of 3 with 2 devices becomes 1. With no devices it becomes -1,
        ' the loop below runs zero times and nothing ends up selected.
        If Index_driver >= Dispositivos_video.VideoInputDevices.Count Then
            Index_driver = Dispositivos_video.VideoInputDevices.Count - 1
        End If

        For Index = 0 To CShort(Dispositivos_video.VideoInputDevices.Count - 1)
            A_filtre = Dispositivos_video.VideoInputDevices.Item(Index)
            ComboBox1.Items.Add(A_filtre.Name)
        Next

        ComboBox1.SelectedIndex = Index_driver
        OK.Text = Lecture_init("Click", "OK")
        Cancel.Text = Lecture_init("Click", "Cancel")
        Text = Lecture_init("Select_cam", "Select_cam_")
        ' These labels show the resolution saved in settings, not a value read from the device.
        Taille = Lecture_resolution(La_webcam_choisi)
        Video_width.Text = Lecture_init("Select_cam", "Video_width") & " : " & Taille.Width.ToString & " pixels"
        Video_height.Text = Lecture_init("Select_cam", "Video_height") & " : " & Taille.Height.ToString & " pixels"

    End Sub

    Public Sub choix_camera(ByVal objcam As Webcam, ByVal camera_index As Integer, ByVal Premier_depart As Boolean)
        Dim Index As Integer
        Dim driver_index As Integer
        Dim Filtre_audio As Filter
        Dim Taille_capturee As Size
        Dim Camera_libre As Boolean

        Camera_libre = True

        ' This slot number excludes the window's own entry from the check below and tags any error
        ' message.
        Index = objcam.Info_camera.Numero_Objet_cam

        ' Another open camera window holds this device if its stored selection equals
        ' camera_index; then nothing is opened and the window keeps its camera and controls.
        For Camera_compare As Integer = 1 To 9
            If Objet_cam_exist(Camera_compare) And Camera_compare <> Index Then
                driver_index = Ini_lecture_integer(My.Settings.Cam_select, Camera_compare)
                If driver_index = camera_index Then Camera_libre = False
            End If
        Next

        If Camera_libre Then
            ' The old capture is released first, and errors are ignored so that Camera_on is reset
            ' either way.
            If objcam.Info_camera.Camera_on Then
                Try
                    objcam.Info_camera.CaptureInfo.Stop()
                    objcam.Info_camera.CaptureInfo.Dispose()
                Catch ex As Exception
                End Try
                objcam.Info_camera.Camera_on = False
            End If

            Try
                objcam.Info_camera.Camera = Dispositivos_video.VideoInputDevices(camera_index)
                objcam.Info_camera.CaptureInfo = New Capture(objcam.Info_camera.Camera, Filtre_audio)
                objcam.Info_camera.CaptureInfo.PreviewWindow = objcam.PictureBox_cam
                objcam.Info_camera.CaptureInfo.VideoCompressor = Dispositivos_video_compressor.VideoCompressors(1)
                ' On first start the saved size is tried, and the property page opens only if the
                ' device rejects it. A user-made choice always opens the page.
                If Premier_depart Then
                    Try
                        objcam.Info_camera.CaptureInfo.FrameSize = Lecture_resolution(objcam)
                    Catch ex As Exception
                        objcam.Info_camera.CaptureInfo.PropertyPages(1).Show(Form_vierge)
                    End Try
                Else
                    objcam.Info_camera.CaptureInfo.PropertyPages(1).Show(Form_vierge)
                End If
                ' The size is read back after the page closes and saved per slot, so the next
                ' first start applies it through Lecture_resolution.
                Taille_capturee = objcam.Info_camera.CaptureInfo.FrameSize
                Ini_ecriture_integer(Taille_capturee.Width, My.Settings.Cam_resol_x, objcam.Info_camera.Numero_Objet_cam)
                Ini_ecriture_integer(Taille_capturee.Height, My.Settings.Cam_resol_y, objcam.Info_camera.Numero_Objet_cam)
                My.Settings.Save()
                objcam.Info_camera.Resolution = Taille_capturee
                objcam.Info_camera.Camera_on = True
                AddHandler objcam.Info_camera.CaptureInfo.FrameCaptureComplete, AddressOf objcam.NewCaptureReady
                ' The selection is written only after the capture succeeds, so the conflict check
                ' in other windows sees only working devices.
                Ini_ecriture_integer(camera_index, My.Settings.Cam_select, objcam.Info_camera.Numero_Objet_cam)
                Ini_ecriture_string(Dispositivos_video.VideoInputDevices(camera_index).Name, My.Settings.Cam_driver, objcam.Info_camera.Numero_Objet_cam)
                objcam.Starter.Enabled = True
                objcam.Settings.Enabled = True
                objcam.Title.Enabled = True
            Catch ex As Exception
                ' The camera stays off: the capture built above is released, and the log tells why.
                Try
                    objcam.Info_camera.CaptureInfo.Stop()
                    objcam.Info_camera.CaptureInfo.Dispose()
                Catch
                End Try
                Article_("*** Error on camera " & Index.ToString & " : " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads both dimensions from settings for the window's slot and does not check them. A bad
    ''' pair only surfaces when choix_camera assigns FrameSize.
    ''' </summary>
    Private Function Lecture_resolution(ByVal objcam As Webcam)
        Dim Taille_demandee As Size
        Taille_demandee.Width = Ini_lecture_integer(My.Settings.Cam_resol_x, objcam.Info_camera.Numero_Objet_cam)
        Taille_demandee.Height = Ini_lecture_integer(My.Settings.Cam_resol_y, objcam.Info_camera.Numero_Objet_cam)
        Return Taille_demandee
    End Function

End Class
