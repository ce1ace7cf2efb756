Imports DirectX.Capture

Module ModCap
    ''' <summary>
    ''' Photos, masks and last_photo_index.js are kept in the image folder of the start folder.
    ''' </summary>
    Public Repertoire_photos As String = IO.Path.Combine(Repertoire_racine, "image")

    'Fenêtres caméra, numérotées de 1 à 9
    Public Objet_cam(9) As Webcam
    Public Objet_cam_exist(9) As Boolean
    ' The camera window last activated or clicked; Select_cam and Form_click work on it.
    Public Webcam_form_focus As Webcam

    ' Motion mask of 40 x 30 cells of 4 x 4 pixels on a 160 x 120 picture; False is masked.
    Public Masque_(39, 29) As Boolean

    Public Dispositivos_video As New Filters
    Public Dispositivos_video_compressor As New Filters
    ' Blank owner for the capture property pages.
    Public Form_vierge As New Form

    ' A per-camera setting holds the values of slots 1 to 9 in one string, separated by "|".
    Public Function Ini_lecture_string(ByVal setting As String, ByVal slot As Integer) As String
        Dim valeurs() As String = (setting & "").Split("|"c)
        If slot < 1 Or slot > valeurs.Length Then Return ""
        Return valeurs(slot - 1)
    End Function

    Public Function Ini_lecture_integer(ByVal setting As String, ByVal slot As Integer) As Integer
        Dim valeur As Integer
        Integer.TryParse(Ini_lecture_string(setting, slot), valeur)
        Return valeur
    End Function

    Public Function Ini_lecture_bool(ByVal setting As String, ByVal slot As Integer) As Boolean
        Return String.Equals(Ini_lecture_string(setting, slot), "True", StringComparison.OrdinalIgnoreCase)
    End Function

    Public Sub Ini_ecriture_string(ByVal valeur As String, ByRef setting As String, ByVal slot As Integer)
        Dim valeurs As New List(Of String)((setting & "").Split("|"c))
        While valeurs.Count < 9
            valeurs.Add("")
        End While
        valeurs(slot - 1) = (valeur & "").Replace("|", "")
        setting = String.Join("|", valeurs)
    End Sub

    Public Sub Ini_ecriture_integer(ByVal valeur As Integer, ByRef setting As String, ByVal slot As Integer)
        Ini_ecriture_string(valeur.ToString, setting, slot)
    End Sub

    Public Sub Ini_ecriture_bool(ByVal valeur As Boolean, ByRef setting As String, ByVal slot As Integer)
        Ini_ecriture_string(valeur.ToString, setting, slot)
    End Sub
End Module
