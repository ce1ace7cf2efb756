''' <summary>
''' Dialog for editing the FTP settings kept in My.Settings. Shown fills the fields and three check
''' boxes from the stored values. OK writes them back and saves them, while Cancel closes without
''' saving. Each activation relabels the controls with texts from Lecture_init. The FTP_on box
''' enables or disables the parameter group and the send control. Test tries a directory listing
''' using the values currently typed, not the saved ones.
''' </summary>
Public Class Form_FTP
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' On OK only, Ftp_index_a_envoyer is copied into Ftp_index_a_ete_envoye; both are kept
        ' outside this form.
        Ftp_index_a_ete_envoye = Ftp_index_a_envoyer
        Me.DialogResult = Windows.Forms.DialogResult.OK

        My.Settings.FTP_serveur = T_serveur.Text
        My.Settings.FTP_user = T_user.Text
        My.Settings.FTP_password = T_password.Text
        My.Settings.FTP_directory = T_directory.Text
        ' An entry that is not a whole number above 0 leaves the stored maximum as it was.
        Dim maxi As Integer
        ' And evaluates both sides, and a failed parse leaves maxi at 0, so the test still fails.
        If Integer.TryParse(T_maxi.Text, maxi) And maxi > 0 Then My.Settings.FTP_maxi = maxi
        ' Builds one Y or N per check box, in the order 1, 2, 3; boxes 1 and 3 checked give "YNY",
        ' which Shown reads back by position.
        Dim sortie As String
        If CheckBox1.Checked Then
            sortie = "Y"
        Else : sortie = "N"
        End If
        If CheckBox2.Checked Then
            sortie += "Y"
        Else : sortie += "N"
        End If
        If CheckBox3.Checked Then
            sortie += "Y"
        Else : sortie += "N"
        End If
        My.Settings.FTP_sortie = sortie
        Me.Close()
        ' These lines still run after Close returns, so FTP_on and the save take effect.
        My.Settings.FTP_on = Me.FTP_on.Checked
        My.Settings.Save()


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub Test_ftp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Test_ftp.Click
        L_test_ftp.Text = "Wait..."
        ' Lets "Wait..." paint before the listing call blocks the form.
        Application.DoEvents()
        Dim fTP As New FTPclient(T_serveur.Text, T_user.Text, T_password.Text)
        Dim liste_fichiers As List(Of String)
        liste_fichiers = fTP.ListDirectory(T_directory.Text)
        ' A listing with fewer than two entries counts as a failed connection.
        If liste_fichiers.Count < 2 Then
            L_test_ftp.Text = "Error on FTP connection "

        Else
            L_test_ftp.Text = "FTP OK"
        End If

    End Sub

    Private Sub Form_FTP_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Texts are reread from Lecture_init by section and key at every activation.
        Me.Text = Lecture_init("FTP", "Form_FTP")
        Me.G_FTP_para.Text = Lecture_init("FTP", "G_FTP_para")
        Me.L_serveur.Text = Lecture_init("FTP", "Server")
        Me.L_username.Text = Lecture_init("FTP", "Username")
        Me.L_password.Text = Lecture_init("FTP", "Password")
        Me.L_directory.Text = Lecture_init("FTP", "Directory")
        Me.Label1.Text = Lecture_init("FTP", "Ex_server")
        Me.Label2.Text = Lecture_init("FTP", "Ex_directory")
        Me.Test_ftp.Text = Lecture_init("FTP", "Test_FTP")
        Me.L_maxi.Text = Lecture_init("FTP", "Picture_maxi")
        Me.FTP_send.Text = Lecture_init("FTP", "Send")
        Me.OK.Text = Lecture_init("Click", "OK")
        Me.Cancel.Text = Lecture_init("Click", "Cancel")

    End Sub
    Private Sub Form_parametre_FTP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Filled once a showing, not at each activation, so FTP_on not yet saved stays while the
        ' user visits another window.
        Me.FTP_on.Checked = My.Settings.FTP_on
        Me.G_FTP_para.Enabled = Me.FTP_on.Checked
        Me.FTP_send.Enabled = Me.FTP_on.Checked
        Me.L_test_ftp.Text = ""
        Me.T_serveur.Text = My.Settings.FTP_serveur
        Me.T_user.Text = My.Settings.FTP_user
        Me.T_password.Text = My.Settings.FTP_password
        Me.T_directory.Text = My.Settings.FTP_directory
        Me.T_maxi.Text = My.Settings.FTP_maxi.ToString
        ' FTP_sortie must hold at least three characters, or Substring throws.
        Me.CheckBox1.Checked = My.Settings.FTP_sortie.Substring(0, 1).Contains("Y")
        Me.CheckBox2.Checked = My.Settings.FTP_sortie.Substring(1, 1).Contains("Y")
        Me.CheckBox3.Checked = My.Settings.FTP_sortie.Substring(2, 1).Contains("Y")

    End Sub

    Private Sub Form_parametre_FTP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FTP_on_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTP_on.CheckedChanged
        ' Same rule as in Shown, applied again whenever the box changes during editing.
        Me.G_FTP_para.Enabled = Me.FTP_on.Checked
        Me.FTP_send.Enabled = Me.FTP_on.Checked
    End Sub


End Class
