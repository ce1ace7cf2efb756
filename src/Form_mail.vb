Class Form_mail
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Mail_index_a_ete_envoye = Mail_index_a_envoyer
        Me.Hide()
        My.Settings.MAIL_subject = T_subject.Text
        My.Settings.MAIL_from = T_from.Text
        My.Settings.MAIL_SMTP = T_SMTP.Text
        ' The mask allows at most five digits, so the value stays within Integer range; an empty
        ' field gives 0.
        My.Settings.MAIL_tempo = CInt(Val(T_tempo.Text))
        My.Settings.MAIL_To_1 = To_1.Text
        My.Settings.MAIL_To_2 = To_2.Text
        My.Settings.MAIL_To_3 = To_3.Text
        My.Settings.MAIL_To_4 = To_4.Text
        My.Settings.MAIL_To_5 = To_5.Text
        ' Each checkbox is stored by position 1 to 5 in MAIL_Picture; these positions must match
        ' the ones read in Form_mail_VisibleChanged.
        Ini_ecriture_bool(Picture_1.Checked, My.Settings.MAIL_Picture, 1)
        Ini_ecriture_bool(Picture_2.Checked, My.Settings.MAIL_Picture, 2)
        Ini_ecriture_bool(Picture_3.Checked, My.Settings.MAIL_Picture, 3)
        Ini_ecriture_bool(Picture_4.Checked, My.Settings.MAIL_Picture, 4)
        Ini_ecriture_bool(Picture_5.Checked, My.Settings.MAIL_Picture, 5)
        My.Settings.MAIL_on = MAIL_On.Checked
        My.Settings.Save()


    End Sub




    ''' <summary>
    ''' Runs each time the form is shown, not at each activation, so the fields are refilled from
    ''' saved settings on every showing and edits not yet saved stay while the user visits another
    ''' window.
    ''' </summary>
    Private Sub Form_mail_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        Subject.Text = Lecture_init("Mail", "Subject")
        From_mail.Text = Lecture_init("Mail", "From")
        SMTP.Text = Lecture_init("Mail", "SMTP")
        Tempo.Text = Lecture_init("Mail", "Tempo")
        To_mail.Text = Lecture_init("Mail", "To_mail")
        Attach_picture.Text = Lecture_init("Mail", "Attach_picture")
        Me.Text = Lecture_init("Mail", "Form_mail")
        OK.Text = Lecture_init("Click", "OK")
        Cancel.Text = Lecture_init("Click", "Cancel")
        T_subject.Text = My.Settings.MAIL_subject
        T_from.Text = My.Settings.MAIL_from
        T_SMTP.Text = My.Settings.MAIL_SMTP
        T_tempo.Text = My.Settings.MAIL_tempo.ToString
        To_1.Text = My.Settings.MAIL_To_1
        To_2.Text = My.Settings.MAIL_To_2
        To_3.Text = My.Settings.MAIL_To_3
        To_4.Text = My.Settings.MAIL_To_4
        To_5.Text = My.Settings.MAIL_To_5
        Picture_1.Checked = Ini_lecture_bool(My.Settings.MAIL_Picture, 1)
        Picture_2.Checked = Ini_lecture_bool(My.Settings.MAIL_Picture, 2)
        Picture_3.Checked = Ini_lecture_bool(My.Settings.MAIL_Picture, 3)
        Picture_4.Checked = Ini_lecture_bool(My.Settings.MAIL_Picture, 4)
        Picture_5.Checked = Ini_lecture_bool(My.Settings.MAIL_Picture, 5)
        MAIL_On.Checked = My.Settings.MAIL_on
        ' Setting Checked raises CheckedChanged only when the value changes, so the groups are
        ' enabled here explicitly.
        GroupBox1.Enabled = MAIL_On.Checked
        GroupBox2.Enabled = MAIL_On.Checked
    End Sub

    ''' <summary>
    ''' Nothing is saved; edits are discarded when the next showing reloads the settings.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Hide()
    End Sub
    Private Sub MAIL_On_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MAIL_On.CheckedChanged
        GroupBox1.Enabled = MAIL_On.Checked
        GroupBox2.Enabled = MAIL_On.Checked
    End Sub

End Class
