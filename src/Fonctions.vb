' Keeps shared application state (root directory, log text, per-channel file queues) and provides
' helpers for logging, drawing an analog clock onto a camera image, and reading localized strings.
' Article_ adds timestamped lines to the top of an in-memory log shown in the send-photo form's
' Journal_ box. Lecture_init reads a text from the current language XML file under
' Repertoire_racine. Choix_langue fills the language list by pointing Fichier_langue at each
' language file in turn, then restores the saved one.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.IO
Imports DirectX.Capture
Imports Microsoft.Win32
Imports System.Net.NetworkInformation
Imports WindowsApplication_webcamfirst.Webcamfirst.NET
Module Fonctions
    Public Repertoire_racine As String = IO.Directory.GetCurrentDirectory()   'Chemin des Fichier (INI, PICTURES)
    Public journal_contenu As String = ""                       'contenu du journal
    Public journal_on As Boolean                                'Journal est activé

    Public Fichier_langue As String = "English.language.xml"

    Public Duree_inactivite As Integer      'Durée autorisée sans détection avant envoi forcé

    'Fichiers et destinations à envoyer par FTP
    Public Ftp_autorise As Boolean
    ''' <summary>
    ''' Each array is declared with upper bound 100, so it holds 101 entries, indices 0 to 100; the
    ''' source, destination and camera-number arrays line up by index.
    ''' </summary>
    Public Ftp_fichier_source(100) As String
    Public Ftp_fichier_destination(100) As String
    Public Ftp_num_cam(100) As Integer
    Public Ftp_index_a_envoyer As Int16
    Public Ftp_index_a_ete_envoye As Int16

    'Fichiers et destinations à envoyer par LAN
    Public Lan_fichier_source(100) As String
    Public Lan_fichier_destination(100) As String
    Public Lan_num_cam(100) As Integer
    Public Lan_index_a_envoyer As Int16
    Public Lan_index_a_ete_envoye As Int16

    'Fichier à envoyer par Mail
    Public Mail_fichier_source(100) As String
    Public Mail_index_a_envoyer As Int16
    Public Mail_index_a_ete_envoye As Int16

    Public Http_autorise As Boolean

    Public Sub Article_(ByVal texte As String)
        'Affiche le texte passé en argument dans le Journal
        If journal_contenu.Length > 2000 Then
            journal_contenu = journal_contenu.Remove(2000)
        End If
        If journal_on Then
            texte = Now.ToLongTimeString & " - " & texte
            journal_contenu = texte & vbNewLine & journal_contenu
            Form_send_photo.Journal_.Text = journal_contenu
        End If
    End Sub

    Public Sub Montre(ByVal xf, ByVal X00, ByVal Y00, ByVal Num_Objet_cam)
        'Dessine sur xf l'indicateur d'heure à la position X00,Y00
        Dim Titre_Forecolor, Titre_Backcolor As Pen
        Dim Graph_As_Draw As Graphics
        Graph_As_Draw = Graphics.FromImage(xf)
        'Définition des couleurs permanentes
        Titre_Forecolor = New Pen(My.Settings.Titre_Forecolor, 2)
        Titre_Backcolor = New Pen(My.Settings.Titre_Backcolor, 2)
        Dim xppen As Pen

        ' Two passes, offset by one pixel, swap the two pens and draw the clock twice so it stays
        ' readable on light or dark images; Ini_lecture_bool decides which colour goes underneath.
        For i1 As Integer = 0 To 1
            'Définition de la couleur Portable
            Dim Rx, xp, Rangle As Single
            Dim Xc As Single = X00 + i1
            Dim Yc As Single = Y00 + i1
            If Ini_lecture_bool(My.Settings.Date_col_inv, Num_Objet_cam) Then
                xppen = Titre_Forecolor
                If i1 = 1 Then xppen = Titre_Backcolor
            Else
                xppen = Titre_Backcolor
                If i1 = 1 Then xppen = Titre_Forecolor
            End If
            'Affichage de l'Horloge
            For Rangle = 0 To 330 Step 30
                xp = Rangle * 3.14159 / 180
                Rx = 17
                ' Ticks every 30 degrees run from radius 17 to 18, but the four quarter-hour ticks
                ' start at 15, so they are longer.
                If Rangle = 0 Or Rangle = 90 Or Rangle = 180 Or Rangle = 270 Then
                    Rx = 15
                End If
                Graph_As_Draw.DrawLine(xppen, CInt(Xc + Rx * Math.Sin(xp)), _
                                                                 CInt(Yc - Rx * Math.Cos(xp)), CInt(Xc + 18 * Math.Sin(xp)), _
                                                                 CInt(Yc - 18 * Math.Cos(xp)))
            Next Rangle

            ' Angles run clockwise from twelve because y subtracts the cosine; at 15:30, (15 +
            ' 0.5) × π/6 is 465°, the same direction as 105°, a little past three.
            xp = (Hour(Now) + Minute(Now) / 60) * 3.14159 / 6
            Graph_As_Draw.DrawLine(xppen, CInt(Xc), _
                                                             CInt(Yc), CInt(Xc + 10 * Math.Sin(xp)), _
                                                             CInt(Yc - 10 * Math.Cos(xp)))

            ' Six degrees per minute, so minute 15 points straight right.
            xp = Minute(Now) * 3.14159 / 30
            Graph_As_Draw.DrawLine(xppen, CInt(Xc), _
                                                             CInt(Yc), CInt(Xc + 19 * Math.Sin(xp)), _
                                                             CInt(Yc - 19 * Math.Cos(xp)))
        Next i1
        ' xppen only refers to one of the two pens, so disposing these two covers it.
        Graph_As_Draw.Dispose()
        Titre_Forecolor.Dispose()
        Titre_Backcolor.Dispose()
    End Sub

    Public Function Lecture_init(ByVal form_name, ByVal champ)
        Dim value As String = ""
        Dim xml_file As New Webcamfirst.NET.XML

        value = xml_file.Read(champ, form_name, Repertoire_racine & "\" & Fichier_langue)

        ' A missing key shows as the key with an asterisk, e.g. "Nom" becomes "Nom*".
        If value = "" Then
            value = champ & "*"
        End If

        Lecture_init = value

    End Function

    Public Sub Choix_langue()
        Dim language_dir As New DirectoryInfo(Repertoire_racine)
        Dim Fic_xml As FileInfo
        Dim fichiers As FileInfo()
        Dim value As String
        Dim language_actif As String
        fichiers = language_dir.GetFiles("*.language.xml")
        language_actif = "Language"
        vcs.Language_list.Items.Clear()
        If Not (fichiers Is Nothing) Then
            For Each Fic_xml In fichiers
                ' Fichier_langue is switched so that Lecture_init reads this file's own
                ' General/Nom; it is set back to the saved language after the loop.
                Fichier_langue = Fic_xml.Name
                value = Lecture_init("General", "Nom")
                vcs.Language_list.Items.Add(value)
                If Fichier_langue = My.Settings.Language Then
                    language_actif = value
                End If
            Next
        End If
        ' If no file matched the saved setting, the list text stays "Language".
        Fichier_langue = My.Settings.Language
        vcs.Language_list.Text = language_actif
    End Sub

End Module
