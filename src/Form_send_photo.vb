' Sends captured webcam photos out through three channels, FTP, e-mail and a LAN folder, each
' queued as a ring of 100 slots tracked by a fill index and a send index. A timer per channel
' polls its pair of indices; when the ring is not empty and that channel's tick counter has
' climbed above 1, it copies the settings and indices the run needs and starts the channel's
' BackgroundWorker. The worker reports success through a shared flag. The completion handler, back
' on the form's thread, then advances the send index and reloads the counter with a negative value
' that sets how many ticks pass before the next attempt. The form also toggles logging and
' measures user inactivity.
Imports System.IO
Imports System
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Public Class Form_send_photo

#Region " Windows Form Designer generated code "

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        http.SendFile()
    End Sub
#End Region
    ''' <summary>
    ''' Set by the FTP worker on its thread and read by the completion handler, which runs only
    ''' after DoWork has returned; False keeps the photo queued for a retry.
    ''' </summary>
    Dim resp_FTP As Boolean
#Region "Envoi FTP"
    Private Sub BackgroundWorker_FTP_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackgroundWorker_FTP.Disposed

    End Sub

    ''' <summary>
    ''' Uploads one photo, the one at the send index, in up to three forms chosen by the 'Y' flags
    ''' in Sortie: position 0 a fixed Photo.jpg, position 1 a numbered Photo_N.jpg, position 2 one
    ''' Photo_hHH.jpg per hour and camera. Each form goes to a temporary name and is then renamed,
    ''' so the final name only appears once the whole upload is done. Any exception, including a
    ''' flags string shorter than the position read, ends with resp_FTP False.
    ''' </summary>
    Private Sub BackgroundWorker_FTP_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_FTP.DoWork
        Dim chargeFTP As FTPclient
        Dim destination_temp, destination_definitif As String
        Dim source As String
        chargeFTP = New FTPclient(My.Settings.FTP_serveur, My.Settings.FTP_user, My.Settings.FTP_password)

        resp_FTP = False

        Try
            ' Starts True so that each enabled output can only lower it; with no 'Y' among the
            ' three flags the run counts as a success and the photo leaves the queue.
            resp_FTP = True
            Dim i As Integer
            Dim resA, resB As Boolean
            source = Ftp_fichier_source(Ftp_index_a_ete_envoye)

            If Sortie(0) = "Y"c Then
                destination_temp = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/Photo_temp.jpg"
                destination_definitif = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/Photo.jpg"
                resA = chargeFTP.Upload(source, "/" + destination_temp)
                resB = chargeFTP.FtpRename("/" + destination_temp, "/" + destination_definitif)
                ' Assigned rather than combined, since this is the first output and only the True
                ' set above is replaced.
                resp_FTP = resA And resB
            End If

            If Sortie(1) = "Y"c Then
                destination_temp = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/Photo_temp_idx.jpg"
                ' N is FTP_Index_out, read from the camera's saved counter before the run and
                ' stepped only in the completion handler, so a failed run reuses the same N on
                ' retry.
                destination_definitif = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/Photo_" + FTP_Index_out.ToString & ".jpg"
                resA = chargeFTP.Upload(source, "/" + destination_temp)
                resB = chargeFTP.FtpRename("/" + destination_temp, "/" + destination_definitif)
                Dim resC As Boolean
                ' Writes a one-line script such as var last_photo_index=12; into the local photo
                ' folder, overwriting any earlier copy, then uploads it beside the photos so the
                ' server copy names the numbered photo just sent.
                Dim total_PATH As String = ModCap.Repertoire_photos & "\" & "last_photo_index.js"
                Dim fichier_last_photo_index As StreamWriter
                fichier_last_photo_index = File.CreateText(total_PATH)
                fichier_last_photo_index.WriteLine("var last_photo_index=" + FTP_Index_out.ToString & ";")
                fichier_last_photo_index.Close()
                destination_temp = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/last_photo_index.js"
                resC = chargeFTP.Upload(total_PATH, "/" + destination_temp)
                resp_FTP = resp_FTP And resA And resB And resC
            End If

            If Sortie(2) = "Y"c Then
                i = Hour(Now)
                ' Indexed by camera number, so each camera sends at most one hourly photo per
                ' hour; Load sets the entry to -1, which no hour matches, so a camera's first run
                ' after loading qualifies.
                If i <> FTP_last_heure(Ftp_num_cam(Ftp_index_a_ete_envoye)) Then
                    i += 100
                    destination_temp = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/Photo_temp_h.jpg"
                    ' Adding 100 and dropping the first digit pads the hour to two digits: hour 7
                    ' becomes 107 and then 07, giving Photo_h07.jpg.
                    destination_definitif = Ftp_fichier_destination(Ftp_index_a_ete_envoye) + "/Photo_h" + i.ToString.Substring(1) + ".jpg"
                    resA = chargeFTP.Upload(source, "/" + destination_temp)
                    resB = chargeFTP.FtpRename("/" + destination_temp, "/" + destination_definitif)
                    resp_FTP = (resp_FTP And resA And resB)
                    ' The hour counts as done only once its copy is on the server, so a retry sends it.
                    If resA And resB Then FTP_last_heure(Ftp_num_cam(Ftp_index_a_ete_envoye)) = i - 100
                End If

            End If

        Catch ex As Exception
            resp_FTP = False
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Reloads the window title, the close caption and both toggle labels from Lecture_init under
    ''' the Log section each time the form is activated.
    ''' </summary>
    Private Sub Form_envoi_photo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.Visible = True
        Text = Lecture_init("Log", "Form_log")
        Bouton_on = Lecture_init("Log", "Log_on")
        Bouton_off = Lecture_init("Log", "Log_off")
        Close_.Text = Lecture_init("Log", "Close")
    End Sub
    ''' <summary>
    ''' Setting both FTP indices to 0 empties the FTP ring; cameras 1 to 9 are marked as having sent
    ''' no hourly photo yet, while slot 0 of each hour array keeps its default 0. Logging starts on,
    ''' so the button shows the label for turning it off.
    ''' </summary>
    Private Sub Form_envoi_photo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim u As Integer
        Ftp_index_a_envoyer = 0
        Ftp_index_a_ete_envoye = 0
        For u = 1 To 9
            FTP_last_heure(u) = -1
            LAN_last_heure(u) = -1
        Next
        journal_on = True
        B_activation.Text = Lecture_init("Log", "Log_off")
    End Sub

#Region "FTP - Mail - LAN"
    ''' <summary>
    ''' Copied from settings at launch; the completion handler reads the same copy, so a settings
    ''' change during a run cannot make it step a counter the worker did not use.
    ''' </summary>
    Dim Sortie As String
    Dim LAN_sortie As String
    ''' <summary>
    ''' Countdown in ticks before an FTP run may start: a start needs a value above 1, each tick
    ''' adds 1 up to 10, and negative values set a delay.
    ''' </summary>
    Dim Compte_tick As Integer = 0
    Dim FTP_Modulo_photo, FTP_Index_out As Integer
    ''' <summary>
    ''' Last hour an hourly photo went out, per camera number, in slots 0 to 9.
    ''' </summary>
    Dim FTP_last_heure(9) As Integer

    Dim LAN_Modulo_photo, LAN_Index_out As Integer
    Dim Vtimer_ftp_buffer As Integer = 0
    Dim LAN_last_heure(9) As Integer

    ''' <summary>
    ''' Every sixth tick redraws three bars showing how many photos wait in each ring; on every tick
    ''' it may start one FTP run.
    ''' </summary>
    Private Sub Timer_FTP_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_FTP.Tick
        Try
            'Timer monté à 200m s
            Vtimer_ftp_buffer -= 1
            ' Reloaded to 5 and counted down until it drops below 0, so the redraw runs once per
            ' six ticks.
            If Vtimer_ftp_buffer < 0 Then
                G_FTP.Enabled = My.Settings.FTP_on
                Vtimer_ftp_buffer = 5
                Dim i As Integer
                ' Queue length on a ring of 100: adding 100 before Mod keeps a wrapped pair
                ' positive, e.g. fill index 3 and send index 98 give 5 waiting, a bar 20 pixels
                ' high with its top at 435, so bars grow upward from y 455.
                i = 4 * (CShort(Ftp_index_a_envoyer - Ftp_index_a_ete_envoye + 100) Mod 100)
                PictureBox1.Top = 455 - i
                PictureBox1.Height = i
                i = 4 * (CShort(Mail_index_a_envoyer - Mail_index_a_ete_envoye + 100) Mod 100)
                PictureBox2.Top = 455 - i
                PictureBox2.Height = i
                i = 4 * (CShort(Lan_index_a_envoyer - Lan_index_a_ete_envoye + 100) Mod 100)
                PictureBox3.Top = 455 - i
                PictureBox3.Height = i
            End If

            ' There is no IsBusy check here: starting sets Compte_tick to -500, and only the
            ' completion handler brings it back to 0 or -20; on its own the counter would need 502
            ' ticks to reach 2.
            If (Ftp_index_a_envoyer <> Ftp_index_a_ete_envoye) And Compte_tick > 1 And My.Settings.FTP_on Then
                If My.Settings.FTP_serveur <> "" And My.Settings.FTP_user <> "" Then
                    Compte_tick = -500
                    Sortie = My.Settings.FTP_sortie
                    FTP_Modulo_photo = My.Settings.FTP_maxi
                    ' Reads the numbered-photo counter of the camera whose photo sits at the send
                    ' index, before the worker starts, so worker and completion handler share one
                    ' value.
                    FTP_Index_out = ModCap.Ini_lecture_integer(My.Settings.FTP_compteur, Ftp_num_cam(Ftp_index_a_ete_envoye))
                    BackgroundWorker_FTP.RunWorkerAsync()
                End If

            End If
            ' Only values above 1 matter to the start test, so the counter stops growing at 10
            ' while idle.
            If Compte_tick < 10 Then Compte_tick += 1
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' On success it logs the camera, steps and saves that camera's numbered counter, frees the
    ''' photo's slot and lets the next run start on the third tick; a failure leaves the slot queued
    ''' and waits about 22 ticks before a retry.
    ''' </summary>
    Private Sub BackgroundWorker_FTP_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_FTP.RunWorkerCompleted
        If resp_FTP = True Then
            Article_("FTP OK Webcam : " + Ftp_num_cam(Ftp_index_a_ete_envoye).ToString)
            If Sortie(1) = "Y"c Then
                ' With FTP_maxi 50, a counter of 49 wraps to 0, so numbered names cycle through
                ' Photo_0 to Photo_49.
                FTP_Index_out = (FTP_Index_out + 1) Mod FTP_Modulo_photo
                ModCap.Ini_ecriture_integer(FTP_Index_out, My.Settings.FTP_compteur, Ftp_num_cam(Ftp_index_a_ete_envoye))
            End If
            Ftp_index_a_ete_envoye = (Ftp_index_a_ete_envoye + 1) Mod 100
            Compte_tick = 0
        Else
            Compte_tick = -20
            Article_("FTP aborted - Retry ")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Captions loaded in Activated; the button shows the action a click will take, not the current
    ''' state.
    ''' </summary>
    Dim Bouton_on As String
    Dim Bouton_off As String

    Private Sub B_activation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_activation.Click
        If journal_on = True Then
            journal_on = False
            B_activation.Text = Bouton_on
        Else
            journal_on = True
            B_activation.Text = Bouton_off
        End If
    End Sub


    ''' <summary>
    ''' Laid out in field order to match the Win32 LASTINPUTINFO record that GetLastInputInfo fills.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential) _
    > Public Structure LASTINPUTINFO
        Public cbSize As Integer
        Public dwTime As Integer
    End Structure

    Public Declare Function GetLastInputInfo Lib "User32.dll" (ByRef plii As LASTINPUTINFO) As Boolean

    ''' <summary>
    ''' Sets Duree_inactivite to the minutes since the last keyboard or mouse input, e.g. 90000 ms
    ''' gives 1.5. cbSize must hold the structure's size before the call; if the call fails,
    ''' inactivite stays 0.
    ''' </summary>
    Private Sub Timer_inactivite_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_inactivite.Tick
        Dim inactivite As Integer = 0
        Dim lastIp As LASTINPUTINFO
        lastIp = New LASTINPUTINFO()
        lastIp.cbSize = Marshal.SizeOf(lastIp)
        If (GetLastInputInfo(lastIp)) Then
            ' Both values are millisecond tick counts, so the difference is the idle time in
            ' milliseconds.
            inactivite = (System.Environment.TickCount - lastIp.dwTime)
        End If
        Duree_inactivite = Math.Abs((inactivite / 60000))
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the form, its timers and its queues keep running and the form
    ''' can be shown again.
    ''' </summary>
    Private Sub Close__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_.Click
        Me.Hide()
    End Sub

#Region "Envoi Mail"
    Dim Compte_tick_MAIL As Integer = 0
    Dim resp_Mail As Boolean
    ''' <summary>
    ''' Copies of the ring indices taken at launch; the worker walks only this range, so photos
    ''' queued during a send wait for the next mail.
    ''' </summary>
    Dim Mail_index_a_envoyer2 As Short
    Dim Mail_index_a_ete_envoye2 As Short

    ''' <summary>
    ''' While the mail ring is empty the counter is held at -6, so the first photo after a quiet
    ''' spell waits 8 ticks, giving later photos time to join the same mail.
    ''' </summary>
    Private Sub Timer_MAIL_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_MAIL.Tick
        If Mail_index_a_envoyer = Mail_index_a_ete_envoye And Compte_tick_MAIL > -6 Then
            Compte_tick_MAIL = -6
        End If
        ' A send still running past the hold is left to end before the next one starts.
        If (Mail_index_a_envoyer <> Mail_index_a_ete_envoye) And Compte_tick_MAIL > 1 And My.Settings.MAIL_on And Not BackgroundWorker_MAIL.IsBusy Then
            If My.Settings.MAIL_from <> "" And My.Settings.MAIL_SMTP <> "" Then
                Mail_index_a_envoyer2 = Mail_index_a_envoyer
                Mail_index_a_ete_envoye2 = Mail_index_a_ete_envoye
                ' The hold grows by one tick per ten photos waiting; CInt rounds half to even, so
                ' 35 waiting gives 3.5, rounded to 4, and a counter of -16.
                Compte_tick_MAIL = -12 - CInt(((Mail_index_a_envoyer - Mail_index_a_ete_envoye + 100) Mod 100) / 10)
                BackgroundWorker_MAIL.RunWorkerAsync()
            End If
        End If
        If Compte_tick_MAIL < 10 Then Compte_tick_MAIL += 1
    End Sub

    ''' <summary>
    ''' Builds one MailMessage and sends it up to twice: recipients 1 to 5 whose MAIL_Picture flag
    ''' is False get a text-only notice with the photo count, those flagged True get the message
    ''' again with every photo in the snapshot range attached. A send with no recipient is skipped
    ''' and the run still counts as a success, so the photos leave the queue.
    ''' </summary>
    Private Sub BackgroundWorker_MAIL_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_MAIL.DoWork
        Dim SFich As String
        Dim msgmail As New MailMessage
        Dim ok_mail_user_to As Boolean = False
        Dim i As Short
        resp_Mail = False
        Try
            Dim client As New SmtpClient(My.Settings.MAIL_SMTP)
            msgmail.From = New MailAddress(My.Settings.MAIL_from)
            msgmail.ReplyTo = New MailAddress(My.Settings.MAIL_from)

            ' MAIL
            If My.Settings.MAIL_To_1 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 1) = False Then
                ok_mail_user_to = True
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_1))
            End If
            If My.Settings.MAIL_To_2 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 2) = False Then
                ok_mail_user_to = True
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_2))
            End If
            If My.Settings.MAIL_To_3 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 3) = False Then
                ok_mail_user_to = True
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_3))
            End If
            If My.Settings.MAIL_To_4 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 4) = False Then
                ok_mail_user_to = True
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_4))
            End If
            If My.Settings.MAIL_To_5 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 5) = False Then
                ok_mail_user_to = True
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_5))
            End If

            ' Photo count for the body, taken from the live indices with the same +100 Mod 100
            ' wrap as the queue bars.
            i = CShort(Mail_index_a_envoyer - Mail_index_a_ete_envoye + 100) Mod 100
            msgmail.Body = My.Settings.Nom_utilisateur + " - " + "Webcamfirst Mail: " + i.ToString + " picture(s) captured"
            msgmail.Priority = MailPriority.Normal
            msgmail.Subject = My.Settings.MAIL_subject
            If ok_mail_user_to = True Then client.Send(msgmail)
            msgmail.To.Clear()

            ' MAIL_EXTERNE
            ok_mail_user_to = False
            If My.Settings.MAIL_To_1 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 1) = True Then
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_1))
                ok_mail_user_to = True
            End If
            If My.Settings.MAIL_To_2 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 2) = True Then
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_2))
                ok_mail_user_to = True
            End If
            If My.Settings.MAIL_To_3 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 3) = True Then
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_3))
                ok_mail_user_to = True
            End If
            If My.Settings.MAIL_To_4 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 4) = True Then
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_4))
                ok_mail_user_to = True
            End If
            If My.Settings.MAIL_To_5 <> "" And ModCap.Ini_lecture_bool(My.Settings.MAIL_Picture, 5) = True Then
                msgmail.To.Add(New MailAddress(My.Settings.MAIL_To_5))
                ok_mail_user_to = True
            End If
            Do While Mail_index_a_ete_envoye2 <> Mail_index_a_envoyer2
                ' Attachement
                SFich = Mail_fichier_source(Mail_index_a_ete_envoye2)
                ' Each Attachment opens its file, so the photos stay open until the attachments
                ' are disposed below.
                msgmail.Attachments.Add(New Attachment(SFich))
                Mail_index_a_ete_envoye2 = (Mail_index_a_ete_envoye2 + 1) Mod 100  'Ici Mail_index_envoye2 sert d'itérateur
            Loop
            msgmail.Body = My.Settings.Nom_utilisateur + " - " + "Webcamfirst Mail with " + i.ToString + " picture(s)"
            If ok_mail_user_to = True Then client.Send(msgmail)
            msgmail.To.Clear()
            ' Disposing the attachments closes their files, so the photos are free again.
            msgmail.Attachments.Dispose()
            msgmail.Attachments.Clear()

            ' Reached only after both sends and the cleanup; any exception skips it, and the catch
            ' empties recipients and attachments so the next run starts from an empty message.
            resp_Mail = True
        Catch ex As Exception
            msgmail.To.Clear()
            msgmail.Attachments.Dispose()
            msgmail.Attachments.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' On success the send index jumps to the end of the snapshot, which the worker's loop has
    ''' reached, and the next mail waits MAIL_tempo times 6 plus 3 ticks: a tempo of 5 gives -31,
    ''' then 33 ticks before the counter passes 1. A failure restores the -6 hold.
    ''' </summary>
    Private Sub BackgroundWorker_MAIL_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_MAIL.RunWorkerCompleted
        If resp_Mail = True Then

            Article_("MAIL OK  ")
            Mail_index_a_ete_envoye = Mail_index_a_ete_envoye2
            Compte_tick_MAIL = My.Settings.MAIL_tempo * -6 - 1

        Else
            Compte_tick_MAIL = -6
            Article_("MAIL aborted - Retry ")
        End If
    End Sub
#End Region

#Region "Envoi LAN"
    Dim Compte_tick_LAN As Integer = 0
    Dim resp_LAN As Boolean
    ''' <summary>
    ''' Snapshot of the LAN ring taken at launch; the worker copies only this range.
    ''' </summary>
    Dim LAN_index_a_envoyer2 As Short
    Dim LAN_index_a_ete_envoye2 As Short

    ''' <summary>
    ''' Starts one LAN run covering every photo queued at that moment, provided the destination
    ''' setting is not empty; the numbered counter is read for the camera of the first photo in the
    ''' range.
    ''' </summary>
    Private Sub Timer_LAN_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_LAN.Tick
        Try
            ' A copy still running past the wait is left to end before the next one starts.
            If Lan_index_a_envoyer <> Lan_index_a_ete_envoye And Compte_tick_LAN > 1 And My.Settings.LAN_on And Not BackgroundWorker_LAN.IsBusy Then
                If My.Settings.LAN_directory <> "" Then
                    Compte_tick_LAN = -40
                    LAN_sortie = My.Settings.LAN_sortie
                    LAN_Modulo_photo = My.Settings.LAN_maxi
                    LAN_Index_out = ModCap.Ini_lecture_integer(My.Settings.LAN_compteur, Lan_num_cam(Lan_index_a_ete_envoye))
                    LAN_index_a_envoyer2 = Lan_index_a_envoyer
                    LAN_index_a_ete_envoye2 = Lan_index_a_ete_envoye
                    BackgroundWorker_LAN.RunWorkerAsync()
                End If
            End If
            If Compte_tick_LAN < 10 Then Compte_tick_LAN += 1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies each photo in the snapshot range to its destination folder, overwriting, in up to
    ''' three forms chosen by the 'Y' flags in LAN_sortie, without temporary names. The first
    ''' exception stops the loop with resp_LAN False; photos already copied are copied again on
    ''' retry, since the send index has not moved.
    ''' </summary>
    Private Sub BackgroundWorker_LAN_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_LAN.DoWork
        Dim SFich, source As String
        Dim i As Integer
        resp_LAN = True
        Try
            Do Until LAN_index_a_ete_envoye2 = LAN_index_a_envoyer2

                source = Lan_fichier_source(LAN_index_a_ete_envoye2)
                If LAN_sortie(0) = "Y"c Then
                    SFich = Lan_fichier_destination(LAN_index_a_ete_envoye2) + "\" + "Photo_lan.jpg"
                    File.Copy(source, SFich, True)
                End If
                If LAN_sortie(1) = "Y"c Then
                    SFich = Lan_fichier_destination(LAN_index_a_ete_envoye2) + "\" + "Photo_lan_" + LAN_Index_out.ToString & ".jpg"
                    File.Copy(source, SFich, True)
                    ' The counter steps after each numbered copy, across all cameras in the run:
                    ' with LAN_maxi 20, a counter at 18 and three photos give Photo_lan_18, 19 and
                    ' 0, leaving 1.
                    LAN_Index_out = (LAN_Index_out + 1) Mod LAN_Modulo_photo
                End If
                If LAN_sortie(2) = "Y"c Then
                    i = Hour(Now)
                    If i <> LAN_last_heure(Lan_num_cam(LAN_index_a_ete_envoye2)) Then
                        i += 100
                        ' Hour 0 becomes 100 and then 00, giving Photo_lan_h00.jpg.
                        SFich = Lan_fichier_destination(LAN_index_a_ete_envoye2) + "\" + "Photo_lan_h" + i.ToString.Substring(1) + ".jpg"
                        File.Copy(source, SFich, True)
                        ' The hour counts as done only once its copy is made, so a retry makes it.
                        LAN_last_heure(Lan_num_cam(LAN_index_a_ete_envoye2)) = i - 100
                    End If
                End If
                LAN_index_a_ete_envoye2 = (LAN_index_a_ete_envoye2 + 1) Mod 100
            Loop
        Catch ex As Exception
            resp_LAN = False
        End Try
    End Sub

    ''' <summary>
    ''' Saves the stepped counter under the camera of the first photo in the range, read before the
    ''' send index moves, then sets the send index to the snapshot end. A failure keeps the whole
    ''' range queued, drops the in-memory counter steps because the next start rereads the saved
    ''' value, and waits about 22 ticks.
    ''' </summary>
    Private Sub BackgroundWorker_LAN_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_LAN.RunWorkerCompleted
        If resp_LAN = True Then
            Article_("LAN OK Webcam : " + Lan_num_cam(Lan_index_a_ete_envoye).ToString)
            If LAN_sortie(1) = "Y"c Then
                ModCap.Ini_ecriture_integer(LAN_Index_out, My.Settings.LAN_compteur, Lan_num_cam(Lan_index_a_ete_envoye))
            End If
            Lan_index_a_ete_envoye = LAN_index_a_ete_envoye2
            Compte_tick_LAN = 0
        Else
            Compte_tick_LAN = -20
            Article_("LAN aborted - Retry ")
        End If
    End Sub
#End Region

End Class
