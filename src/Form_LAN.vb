''' <summary>
''' A dialog for the LAN settings: an on/off switch, a folder, a positive maximum and three yes/no
''' flags kept in settings as one Y/N string. Shown copies the stored settings into the controls, OK
''' writes them back and saves, and Cancel closes without writing them. Activated reloads the
''' captions through Lecture_init. Choosing a folder stores it at once and creates one Webcam_N
''' subfolder for each camera.
''' </summary>
Public Class Form_LAN


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim valeur As String
        Dim maxi As Integer

        DialogResult = System.Windows.Forms.DialogResult.OK
        ' An entry that is not a whole number above 0 leaves the stored maximum as it was.
        If Integer.TryParse(T_maxi.Text, maxi) And maxi > 0 Then My.Settings.LAN_maxi = maxi

        ' The three boxes become one character each, in order, so boxes 1 and 3 checked give
        ' "YNY". Form_LAN_Shown reads the string back by the same positions.
        If CheckBox1.Checked Then valeur = "Y" Else valeur = "N"
        If CheckBox2.Checked Then valeur = valeur + "Y" Else valeur = valeur + "N"
        If CheckBox3.Checked Then valeur = valeur + "Y" Else valeur = valeur + "N"
        My.Settings.LAN_sortie = valeur

        Me.Close()
        ' Close does not end this handler, so the lines below still run before the dialog returns.
        My.Settings.LAN_on = LAN_on.Checked
        Lan_index_a_ete_envoye = Lan_index_a_envoyer
        My.Settings.Save()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Form_LAN_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.Text = Lecture_init("LAN", "Form_LAN")
        G_LAN_para.Text = Lecture_init("LAN", "G_LAN_para")
        L_maxi.Text = Lecture_init("LAN", "Picture_maxi")
        LAN_send.Text = Lecture_init("LAN", "Send")

        OK.Text = Lecture_init("Click", "OK")
        Cancel.Text = Lecture_init("Click", "Cancel")

    End Sub

    Private Sub Form_LAN_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Filled once a showing, not at each activation, so a change not yet saved stays while
        ' the user visits another window.
        LAN_on.Checked = (My.Settings.LAN_on)
        ' Setting Checked raises CheckedChanged only when the value changes, so the enabled state
        ' is also set here.
        G_LAN_para.Enabled = LAN_on.Checked
        LAN_send.Enabled = LAN_on.Checked

        Thetextbox.Text = My.Settings.LAN_directory

        T_maxi.Text = My.Settings.LAN_maxi.ToString
        ' LAN_sortie needs at least three characters, as OK writes it, or Substring throws.
        CheckBox1.Checked = My.Settings.LAN_sortie.Substring(0, 1).Contains("Y")
        CheckBox2.Checked = My.Settings.LAN_sortie.Substring(1, 1).Contains("Y")
        CheckBox3.Checked = My.Settings.LAN_sortie.Substring(2, 1).Contains("Y")
    End Sub

    Private Sub LAN_on_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAN_on.CheckedChanged

        G_LAN_para.Enabled = LAN_on.Checked
        LAN_send.Enabled = LAN_on.Checked
    End Sub

    Private Sub G_LAN_para_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G_LAN_para.Enter

    End Sub

    Private Sub Directory_b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Directory_b.Click

        Dim FBD As New System.Windows.Forms.FolderBrowserDialog
        FBD.SelectedPath() = My.Settings.LAN_directory
        If FBD.ShowDialog = Windows.Forms.DialogResult.OK Then
            Thetextbox.Text = FBD.SelectedPath
            ' The folder goes into settings here rather than on OK, so the next Save writes it.
            My.Settings.LAN_directory = FBD.SelectedPath


            Dim i As Integer
            Try
                ' With Nb_cam = 2, this creates Webcam_1 and Webcam_2 under the folder, and with 0
                ' it creates none. The first failure ends the loop with a single message.
                For i = 1 To My.Settings.Nb_cam
                    System.IO.Directory.CreateDirectory(My.Settings.LAN_directory + "\Webcam_" + i.ToString())
                Next
            Catch ex As Exception
                Article_("*** Error on directory creation")
            End Try

        End If
    End Sub
End Class
