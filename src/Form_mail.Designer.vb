<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_mail
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_mail))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.T_tempo = New System.Windows.Forms.MaskedTextBox()
        Me.T_SMTP = New System.Windows.Forms.TextBox()
        Me.T_from = New System.Windows.Forms.TextBox()
        Me.T_subject = New System.Windows.Forms.TextBox()
        Me.Tempo = New System.Windows.Forms.Label()
        Me.SMTP = New System.Windows.Forms.Label()
        Me.From_mail = New System.Windows.Forms.Label()
        Me.Subject = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Picture_5 = New System.Windows.Forms.CheckBox()
        Me.Picture_4 = New System.Windows.Forms.CheckBox()
        Me.Picture_3 = New System.Windows.Forms.CheckBox()
        Me.Picture_2 = New System.Windows.Forms.CheckBox()
        Me.Picture_1 = New System.Windows.Forms.CheckBox()
        Me.Attach_picture = New System.Windows.Forms.Label()
        Me.To_5 = New System.Windows.Forms.TextBox()
        Me.To_4 = New System.Windows.Forms.TextBox()
        Me.To_3 = New System.Windows.Forms.TextBox()
        Me.To_2 = New System.Windows.Forms.TextBox()
        Me.To_1 = New System.Windows.Forms.TextBox()
        Me.To_mail = New System.Windows.Forms.Label()
        Me.MAIL_On = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(449, 260)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'OK
        '
        Me.OK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK.Location = New System.Drawing.Point(3, 3)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(67, 23)
        Me.OK.TabIndex = 0
        Me.OK.Text = "OK"
        '
        'Cancel
        '
        Me.Cancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(76, 3)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(67, 23)
        Me.Cancel.TabIndex = 1
        Me.Cancel.Text = "Annuler"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.T_tempo)
        Me.GroupBox1.Controls.Add(Me.T_SMTP)
        Me.GroupBox1.Controls.Add(Me.T_from)
        Me.GroupBox1.Controls.Add(Me.T_subject)
        Me.GroupBox1.Controls.Add(Me.Tempo)
        Me.GroupBox1.Controls.Add(Me.SMTP)
        Me.GroupBox1.Controls.Add(Me.From_mail)
        Me.GroupBox1.Controls.Add(Me.Subject)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 270)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'T_tempo
        '
        Me.T_tempo.Location = New System.Drawing.Point(222, 222)
        Me.T_tempo.Mask = "99999"
        Me.T_tempo.Name = "T_tempo"
        Me.T_tempo.Size = New System.Drawing.Size(36, 20)
        Me.T_tempo.TabIndex = 8
        Me.T_tempo.ValidatingType = GetType(Integer)
        '
        'T_SMTP
        '
        Me.T_SMTP.Location = New System.Drawing.Point(18, 168)
        Me.T_SMTP.Name = "T_SMTP"
        Me.T_SMTP.Size = New System.Drawing.Size(240, 20)
        Me.T_SMTP.TabIndex = 6
        '
        'T_from
        '
        Me.T_from.Location = New System.Drawing.Point(18, 102)
        Me.T_from.Name = "T_from"
        Me.T_from.Size = New System.Drawing.Size(240, 20)
        Me.T_from.TabIndex = 5
        '
        'T_subject
        '
        Me.T_subject.Location = New System.Drawing.Point(18, 39)
        Me.T_subject.Name = "T_subject"
        Me.T_subject.Size = New System.Drawing.Size(240, 20)
        Me.T_subject.TabIndex = 4
        '
        'Tempo
        '
        Me.Tempo.AutoSize = True
        Me.Tempo.Location = New System.Drawing.Point(15, 225)
        Me.Tempo.Name = "Tempo"
        Me.Tempo.Size = New System.Drawing.Size(74, 13)
        Me.Tempo.TabIndex = 3
        Me.Tempo.Text = "Tempo (in mn)"
        '
        'SMTP
        '
        Me.SMTP.AutoSize = True
        Me.SMTP.Location = New System.Drawing.Point(15, 152)
        Me.SMTP.Name = "SMTP"
        Me.SMTP.Size = New System.Drawing.Size(37, 13)
        Me.SMTP.TabIndex = 2
        Me.SMTP.Text = "SMTP"
        '
        'From_mail
        '
        Me.From_mail.AutoSize = True
        Me.From_mail.Location = New System.Drawing.Point(15, 86)
        Me.From_mail.Name = "From_mail"
        Me.From_mail.Size = New System.Drawing.Size(54, 13)
        Me.From_mail.TabIndex = 1
        Me.From_mail.Text = "From_mail"
        '
        'Subject
        '
        Me.Subject.AutoSize = True
        Me.Subject.Location = New System.Drawing.Point(15, 16)
        Me.Subject.Name = "Subject"
        Me.Subject.Size = New System.Drawing.Size(43, 13)
        Me.Subject.TabIndex = 0
        Me.Subject.Text = "Subject"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Picture_5)
        Me.GroupBox2.Controls.Add(Me.Picture_4)
        Me.GroupBox2.Controls.Add(Me.Picture_3)
        Me.GroupBox2.Controls.Add(Me.Picture_2)
        Me.GroupBox2.Controls.Add(Me.Picture_1)
        Me.GroupBox2.Controls.Add(Me.Attach_picture)
        Me.GroupBox2.Controls.Add(Me.To_5)
        Me.GroupBox2.Controls.Add(Me.To_4)
        Me.GroupBox2.Controls.Add(Me.To_3)
        Me.GroupBox2.Controls.Add(Me.To_2)
        Me.GroupBox2.Controls.Add(Me.To_1)
        Me.GroupBox2.Controls.Add(Me.To_mail)
        Me.GroupBox2.Location = New System.Drawing.Point(307, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 235)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Picture_5
        '
        Me.Picture_5.AutoSize = True
        Me.Picture_5.Location = New System.Drawing.Point(239, 204)
        Me.Picture_5.Name = "Picture_5"
        Me.Picture_5.Size = New System.Drawing.Size(15, 14)
        Me.Picture_5.TabIndex = 11
        Me.Picture_5.UseVisualStyleBackColor = True
        '
        'Picture_4
        '
        Me.Picture_4.AutoSize = True
        Me.Picture_4.Location = New System.Drawing.Point(239, 173)
        Me.Picture_4.Name = "Picture_4"
        Me.Picture_4.Size = New System.Drawing.Size(15, 14)
        Me.Picture_4.TabIndex = 10
        Me.Picture_4.UseVisualStyleBackColor = True
        '
        'Picture_3
        '
        Me.Picture_3.AutoSize = True
        Me.Picture_3.Location = New System.Drawing.Point(239, 134)
        Me.Picture_3.Name = "Picture_3"
        Me.Picture_3.Size = New System.Drawing.Size(15, 14)
        Me.Picture_3.TabIndex = 9
        Me.Picture_3.UseVisualStyleBackColor = True
        '
        'Picture_2
        '
        Me.Picture_2.AutoSize = True
        Me.Picture_2.Location = New System.Drawing.Point(239, 99)
        Me.Picture_2.Name = "Picture_2"
        Me.Picture_2.Size = New System.Drawing.Size(15, 14)
        Me.Picture_2.TabIndex = 8
        Me.Picture_2.UseVisualStyleBackColor = True
        '
        'Picture_1
        '
        Me.Picture_1.AutoSize = True
        Me.Picture_1.Location = New System.Drawing.Point(239, 63)
        Me.Picture_1.Name = "Picture_1"
        Me.Picture_1.Size = New System.Drawing.Size(15, 14)
        Me.Picture_1.TabIndex = 7
        Me.Picture_1.UseVisualStyleBackColor = True
        '
        'Attach_picture
        '
        Me.Attach_picture.Location = New System.Drawing.Point(226, 9)
        Me.Attach_picture.Name = "Attach_picture"
        Me.Attach_picture.Size = New System.Drawing.Size(49, 51)
        Me.Attach_picture.TabIndex = 6
        Me.Attach_picture.Text = "Attach pictures"
        Me.Attach_picture.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'To_5
        '
        Me.To_5.Location = New System.Drawing.Point(17, 201)
        Me.To_5.Name = "To_5"
        Me.To_5.Size = New System.Drawing.Size(203, 20)
        Me.To_5.TabIndex = 5
        '
        'To_4
        '
        Me.To_4.Location = New System.Drawing.Point(17, 167)
        Me.To_4.Name = "To_4"
        Me.To_4.Size = New System.Drawing.Size(203, 20)
        Me.To_4.TabIndex = 4
        '
        'To_3
        '
        Me.To_3.Location = New System.Drawing.Point(17, 131)
        Me.To_3.Name = "To_3"
        Me.To_3.Size = New System.Drawing.Size(203, 20)
        Me.To_3.TabIndex = 3
        '
        'To_2
        '
        Me.To_2.Location = New System.Drawing.Point(17, 96)
        Me.To_2.Name = "To_2"
        Me.To_2.Size = New System.Drawing.Size(203, 20)
        Me.To_2.TabIndex = 2
        '
        'To_1
        '
        Me.To_1.Location = New System.Drawing.Point(17, 60)
        Me.To_1.Name = "To_1"
        Me.To_1.Size = New System.Drawing.Size(203, 20)
        Me.To_1.TabIndex = 1
        '
        'To_mail
        '
        Me.To_mail.AutoSize = True
        Me.To_mail.Location = New System.Drawing.Point(14, 35)
        Me.To_mail.Name = "To_mail"
        Me.To_mail.Size = New System.Drawing.Size(44, 13)
        Me.To_mail.TabIndex = 0
        Me.To_mail.Text = "To_mail"
        '
        'MAIL_On
        '
        Me.MAIL_On.AutoSize = True
        Me.MAIL_On.Location = New System.Drawing.Point(30, 8)
        Me.MAIL_On.Name = "MAIL_On"
        Me.MAIL_On.Size = New System.Drawing.Size(62, 17)
        Me.MAIL_On.TabIndex = 4
        Me.MAIL_On.Text = "Mail On"
        Me.MAIL_On.UseVisualStyleBackColor = True
        '
        'Form_mail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 301)
        Me.ControlBox = False
        Me.Controls.Add(Me.MAIL_On)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_mail"
        Me.Text = "Form_mail"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Tempo As System.Windows.Forms.Label
    Friend WithEvents SMTP As System.Windows.Forms.Label
    Friend WithEvents From_mail As System.Windows.Forms.Label
    Friend WithEvents Subject As System.Windows.Forms.Label
    Friend WithEvents T_SMTP As System.Windows.Forms.TextBox
    Friend WithEvents T_from As System.Windows.Forms.TextBox
    Friend WithEvents T_subject As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents To_5 As System.Windows.Forms.TextBox
    Friend WithEvents To_4 As System.Windows.Forms.TextBox
    Friend WithEvents To_3 As System.Windows.Forms.TextBox
    Friend WithEvents To_2 As System.Windows.Forms.TextBox
    Friend WithEvents To_1 As System.Windows.Forms.TextBox
    Friend WithEvents To_mail As System.Windows.Forms.Label
    Friend WithEvents Picture_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Attach_picture As System.Windows.Forms.Label
    Friend WithEvents Picture_5 As System.Windows.Forms.CheckBox
    Friend WithEvents Picture_4 As System.Windows.Forms.CheckBox
    Friend WithEvents Picture_3 As System.Windows.Forms.CheckBox
    Friend WithEvents Picture_2 As System.Windows.Forms.CheckBox
    Friend WithEvents T_tempo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MAIL_On As System.Windows.Forms.CheckBox
End Class
