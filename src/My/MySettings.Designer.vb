Namespace My

    ' The program's settings, user scoped and saved on exit. Values kept per camera hold the nine
    ' slots in one string, separated by "|" (see ModCap.Ini_lecture_string).
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Adresse_site() As String
            Get
                Return CType(Me("Adresse_site"), String)
            End Get
            Set(ByVal value As String)
                Me("Adresse_site") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("||||||||")> _
        Public Property Audio_file() As String
            Get
                Return CType(Me("Audio_file"), String)
            End Get
            Set(ByVal value As String)
                Me("Audio_file") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Col1")> _
        Public Property Cam_disposition() As String
            Get
                Return CType(Me("Cam_disposition"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_disposition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-|-|-|-|-|-|-|-|-")> _
        Public Property Cam_driver() As String
            Get
                Return CType(Me("Cam_driver"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_driver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("320, 240")> _
        Public Property Cam_ecran() As Global.System.Drawing.Size
            Get
                Return CType(Me("Cam_ecran"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("Cam_ecran") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0|0|0|0|0|0|0|0|0")> _
        Public Property Cam_left() As String
            Get
                Return CType(Me("Cam_left"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_left") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0|0|0|0|0|0|0|0|0")> _
        Public Property Cam_resol_x() As String
            Get
                Return CType(Me("Cam_resol_x"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_resol_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0|0|0|0|0|0|0|0|0")> _
        Public Property Cam_resol_y() As String
            Get
                Return CType(Me("Cam_resol_y"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_resol_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1|-1|-1|-1|-1|-1|-1|-1|-1")> _
        Public Property Cam_select() As String
            Get
                Return CType(Me("Cam_select"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_select") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0|0|0|0|0|0|0|0|0")> _
        Public Property Cam_top() As String
            Get
                Return CType(Me("Cam_top"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_top") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Tous")> _
        Public Property Cam_visualisation() As String
            Get
                Return CType(Me("Cam_visualisation"), String)
            End Get
            Set(ByVal value As String)
                Me("Cam_visualisation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Date_col_inv() As String
            Get
                Return CType(Me("Date_col_inv"), String)
            End Get
            Set(ByVal value As String)
                Me("Date_col_inv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0|0|0|0|0|0|0|0|0")> _
        Public Property FTP_compteur() As String
            Get
                Return CType(Me("FTP_compteur"), String)
            End Get
            Set(ByVal value As String)
                Me("FTP_compteur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTP_directory() As String
            Get
                Return CType(Me("FTP_directory"), String)
            End Get
            Set(ByVal value As String)
                Me("FTP_directory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property FTP_maxi() As Integer
            Get
                Return CType(Me("FTP_maxi"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FTP_maxi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property FTP_on() As Boolean
            Get
                Return CType(Me("FTP_on"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("FTP_on") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTP_password() As String
            Get
                Return CType(Me("FTP_password"), String)
            End Get
            Set(ByVal value As String)
                Me("FTP_password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTP_serveur() As String
            Get
                Return CType(Me("FTP_serveur"), String)
            End Get
            Set(ByVal value As String)
                Me("FTP_serveur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("YNN")> _
        Public Property FTP_sortie() As String
            Get
                Return CType(Me("FTP_sortie"), String)
            End Get
            Set(ByVal value As String)
                Me("FTP_sortie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FTP_user() As String
            Get
                Return CType(Me("FTP_user"), String)
            End Get
            Set(ByVal value As String)
                Me("FTP_user") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("60|60|60|60|60|60|60|60|60")> _
        Public Property HR_period_() As String
            Get
                Return CType(Me("HR_period_"), String)
            End Get
            Set(ByVal value As String)
                Me("HR_period_") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Hr_chck_period() As String
            Get
                Return CType(Me("Hr_chck_period"), String)
            End Get
            Set(ByVal value As String)
                Me("Hr_chck_period") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("08:00|08:00|08:00|08:00|08:00|08:00|08:00|08:00|08:00")> _
        Public Property Hr_debut_() As String
            Get
                Return CType(Me("Hr_debut_"), String)
            End Get
            Set(ByVal value As String)
                Me("Hr_debut_") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("20:00|20:00|20:00|20:00|20:00|20:00|20:00|20:00|20:00")> _
        Public Property Hr_fin_() As String
            Get
                Return CType(Me("Hr_fin_"), String)
            End Get
            Set(ByVal value As String)
                Me("Hr_fin_") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property Hr_periode_min() As Integer
            Get
                Return CType(Me("Hr_periode_min"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Hr_periode_min") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0|0|0|0|0|0|0|0|0")> _
        Public Property LAN_compteur() As String
            Get
                Return CType(Me("LAN_compteur"), String)
            End Get
            Set(ByVal value As String)
                Me("LAN_compteur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LAN_directory() As String
            Get
                Return CType(Me("LAN_directory"), String)
            End Get
            Set(ByVal value As String)
                Me("LAN_directory") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property LAN_maxi() As Integer
            Get
                Return CType(Me("LAN_maxi"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LAN_maxi") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property LAN_on() As Boolean
            Get
                Return CType(Me("LAN_on"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("LAN_on") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("YNN")> _
        Public Property LAN_sortie() As String
            Get
                Return CType(Me("LAN_sortie"), String)
            End Get
            Set(ByVal value As String)
                Me("LAN_sortie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("English.language.xml")> _
        Public Property Language() As String
            Get
                Return CType(Me("Language"), String)
            End Get
            Set(ByVal value As String)
                Me("Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property MAIL_Picture() As String
            Get
                Return CType(Me("MAIL_Picture"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_Picture") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_SMTP() As String
            Get
                Return CType(Me("MAIL_SMTP"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_SMTP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_To_1() As String
            Get
                Return CType(Me("MAIL_To_1"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_To_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_To_2() As String
            Get
                Return CType(Me("MAIL_To_2"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_To_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_To_3() As String
            Get
                Return CType(Me("MAIL_To_3"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_To_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_To_4() As String
            Get
                Return CType(Me("MAIL_To_4"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_To_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_To_5() As String
            Get
                Return CType(Me("MAIL_To_5"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_To_5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MAIL_from() As String
            Get
                Return CType(Me("MAIL_from"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_from") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property MAIL_on() As Boolean
            Get
                Return CType(Me("MAIL_on"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MAIL_on") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Webcam")> _
        Public Property MAIL_subject() As String
            Get
                Return CType(Me("MAIL_subject"), String)
            End Get
            Set(ByVal value As String)
                Me("MAIL_subject") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property MAIL_tempo() As Integer
            Get
                Return CType(Me("MAIL_tempo"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MAIL_tempo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Mvm_detect() As String
            Get
                Return CType(Me("Mvm_detect"), String)
            End Get
            Set(ByVal value As String)
                Me("Mvm_detect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("50|50|50|50|50|50|50|50|50")> _
        Public Property Mvm_sensibilite() As String
            Get
                Return CType(Me("Mvm_sensibilite"), String)
            End Get
            Set(ByVal value As String)
                Me("Mvm_sensibilite") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Nb_cam() As Integer
            Get
                Return CType(Me("Nb_cam"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Nb_cam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 1")> _
        Public Property Nom_cam1() As String
            Get
                Return CType(Me("Nom_cam1"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 2")> _
        Public Property Nom_cam2() As String
            Get
                Return CType(Me("Nom_cam2"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 3")> _
        Public Property Nom_cam3() As String
            Get
                Return CType(Me("Nom_cam3"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 4")> _
        Public Property Nom_cam4() As String
            Get
                Return CType(Me("Nom_cam4"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 5")> _
        Public Property Nom_cam5() As String
            Get
                Return CType(Me("Nom_cam5"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 6")> _
        Public Property Nom_cam6() As String
            Get
                Return CType(Me("Nom_cam6"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 7")> _
        Public Property Nom_cam7() As String
            Get
                Return CType(Me("Nom_cam7"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 8")> _
        Public Property Nom_cam8() As String
            Get
                Return CType(Me("Nom_cam8"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Camera 9")> _
        Public Property Nom_cam9() As String
            Get
                Return CType(Me("Nom_cam9"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_cam9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Nom_utilisateur() As String
            Get
                Return CType(Me("Nom_utilisateur"), String)
            End Get
            Set(ByVal value As String)
                Me("Nom_utilisateur") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Out_Audio() As String
            Get
                Return CType(Me("Out_Audio"), String)
            End Get
            Set(ByVal value As String)
                Me("Out_Audio") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Out_FTP() As String
            Get
                Return CType(Me("Out_FTP"), String)
            End Get
            Set(ByVal value As String)
                Me("Out_FTP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Out_LAN() As String
            Get
                Return CType(Me("Out_LAN"), String)
            End Get
            Set(ByVal value As String)
                Me("Out_LAN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Out_Mail() As String
            Get
                Return CType(Me("Out_Mail"), String)
            End Get
            Set(ByVal value As String)
                Me("Out_Mail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Out_reduction() As String
            Get
                Return CType(Me("Out_reduction"), String)
            End Get
            Set(ByVal value As String)
                Me("Out_reduction") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Prog_start_windows() As Boolean
            Get
                Return CType(Me("Prog_start_windows"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Prog_start_windows") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10000")> _
        Public Property Tempo_demarrage() As Integer
            Get
                Return CType(Me("Tempo_demarrage"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tempo_demarrage") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property Tempo_inactivite() As Integer
            Get
                Return CType(Me("Tempo_inactivite"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Tempo_inactivite") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False|False|False|False|False|False|False|False|False")> _
        Public Property Tempo_si_inactif_() As String
            Get
                Return CType(Me("Tempo_si_inactif_"), String)
            End Get
            Set(ByVal value As String)
                Me("Tempo_si_inactif_") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Black")> _
        Public Property Titre_Backcolor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Titre_Backcolor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Titre_Backcolor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property Titre_Forecolor() As Global.System.Drawing.Color
            Get
                Return CType(Me("Titre_Forecolor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("Titre_Forecolor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property vcs_position() As Global.System.Drawing.Point
            Get
                Return CType(Me("vcs_position"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("vcs_position") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("700, 400")> _
        Public Property vcs_size() As Global.System.Drawing.Size
            Get
                Return CType(Me("vcs_size"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("vcs_size") = value
            End Set
        End Property
    End Class
End Namespace
