<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_FTP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_FTP))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.L_serveur = New System.Windows.Forms.Label
        Me.L_username = New System.Windows.Forms.Label
        Me.L_password = New System.Windows.Forms.Label
        Me.L_directory = New System.Windows.Forms.Label
        Me.T_serveur = New System.Windows.Forms.TextBox
        Me.T_user = New System.Windows.Forms.TextBox
        Me.T_password = New System.Windows.Forms.TextBox
        Me.T_directory = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.G_FTP_para = New System.Windows.Forms.GroupBox
        Me.L_test_ftp = New System.Windows.Forms.Label
        Me.Test_ftp = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.FTP_send = New System.Windows.Forms.GroupBox
        Me.L_maxi = New System.Windows.Forms.Label
        Me.T_maxi = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.FTP_on = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.G_FTP_para.SuspendLayout()
        Me.FTP_send.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(441, 240)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'L_serveur
        '
        Me.L_serveur.AutoSize = True
        Me.L_serveur.Location = New System.Drawing.Point(21, 25)
        Me.L_serveur.Name = "L_serveur"
        Me.L_serveur.Size = New System.Drawing.Size(44, 13)
        Me.L_serveur.TabIndex = 0
        Me.L_serveur.Text = "Serveur"
        '
        'L_username
        '
        Me.L_username.AutoSize = True
        Me.L_username.Location = New System.Drawing.Point(21, 68)
        Me.L_username.Name = "L_username"
        Me.L_username.Size = New System.Drawing.Size(55, 13)
        Me.L_username.TabIndex = 1
        Me.L_username.Text = "Username"
        '
        'L_password
        '
        Me.L_password.AutoSize = True
        Me.L_password.Location = New System.Drawing.Point(21, 101)
        Me.L_password.Name = "L_password"
        Me.L_password.Size = New System.Drawing.Size(53, 13)
        Me.L_password.TabIndex = 2
        Me.L_password.Text = "Password"
        '
        'L_directory
        '
        Me.L_directory.AutoSize = True
        Me.L_directory.Location = New System.Drawing.Point(21, 130)
        Me.L_directory.Name = "L_directory"
        Me.L_directory.Size = New System.Drawing.Size(88, 13)
        Me.L_directory.TabIndex = 3
        Me.L_directory.Text = "Pictures directory"
        '
        'T_serveur
        '
        Me.T_serveur.Location = New System.Drawing.Point(123, 22)
        Me.T_serveur.Name = "T_serveur"
        Me.T_serveur.Size = New System.Drawing.Size(111, 20)
        Me.T_serveur.TabIndex = 4
        '
        'T_user
        '
        Me.T_user.Location = New System.Drawing.Point(123, 68)
        Me.T_user.Name = "T_user"
        Me.T_user.Size = New System.Drawing.Size(111, 20)
        Me.T_user.TabIndex = 5
        '
        'T_password
        '
        Me.T_password.Location = New System.Drawing.Point(123, 98)
        Me.T_password.Name = "T_password"
        Me.T_password.Size = New System.Drawing.Size(111, 20)
        Me.T_password.TabIndex = 6
        '
        'T_directory
        '
        Me.T_directory.Location = New System.Drawing.Point(123, 127)
        Me.T_directory.Name = "T_directory"
        Me.T_directory.Size = New System.Drawing.Size(111, 20)
        Me.T_directory.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(121, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "ex:  ftp.mysite.com"
        '
        'G_FTP_para
        '
        Me.G_FTP_para.Controls.Add(Me.L_test_ftp)
        Me.G_FTP_para.Controls.Add(Me.Test_ftp)
        Me.G_FTP_para.Controls.Add(Me.Label2)
        Me.G_FTP_para.Controls.Add(Me.L_serveur)
        Me.G_FTP_para.Controls.Add(Me.T_directory)
        Me.G_FTP_para.Controls.Add(Me.L_directory)
        Me.G_FTP_para.Controls.Add(Me.T_serveur)
        Me.G_FTP_para.Controls.Add(Me.L_password)
        Me.G_FTP_para.Controls.Add(Me.T_password)
        Me.G_FTP_para.Controls.Add(Me.Label1)
        Me.G_FTP_para.Controls.Add(Me.T_user)
        Me.G_FTP_para.Controls.Add(Me.L_username)
        Me.G_FTP_para.Location = New System.Drawing.Point(12, 37)
        Me.G_FTP_para.Name = "G_FTP_para"
        Me.G_FTP_para.Size = New System.Drawing.Size(249, 232)
        Me.G_FTP_para.TabIndex = 10
        Me.G_FTP_para.TabStop = False
        Me.G_FTP_para.Text = "FTP parameters"
        '
        'L_test_ftp
        '
        Me.L_test_ftp.AutoSize = True
        Me.L_test_ftp.Location = New System.Drawing.Point(121, 198)
        Me.L_test_ftp.Name = "L_test_ftp"
        Me.L_test_ftp.Size = New System.Drawing.Size(54, 13)
        Me.L_test_ftp.TabIndex = 12
        Me.L_test_ftp.Text = "L_test_ftp"
        '
        'Test_ftp
        '
        Me.Test_ftp.Location = New System.Drawing.Point(24, 194)
        Me.Test_ftp.Name = "Test_ftp"
        Me.Test_ftp.Size = New System.Drawing.Size(77, 21)
        Me.Test_ftp.TabIndex = 11
        Me.Test_ftp.Text = "Test FTP"
        Me.Test_ftp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(122, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "ex: My_data/My_pictures"
        '
        'FTP_send
        '
        Me.FTP_send.Controls.Add(Me.L_maxi)
        Me.FTP_send.Controls.Add(Me.T_maxi)
        Me.FTP_send.Controls.Add(Me.CheckBox3)
        Me.FTP_send.Controls.Add(Me.CheckBox2)
        Me.FTP_send.Controls.Add(Me.CheckBox1)
        Me.FTP_send.Location = New System.Drawing.Point(280, 37)
        Me.FTP_send.Name = "FTP_send"
        Me.FTP_send.Size = New System.Drawing.Size(303, 156)
        Me.FTP_send.TabIndex = 11
        Me.FTP_send.TabStop = False
        Me.FTP_send.Text = "FTP_envoi"
        '
        'L_maxi
        '
        Me.L_maxi.AutoSize = True
        Me.L_maxi.Location = New System.Drawing.Point(204, 62)
        Me.L_maxi.Name = "L_maxi"
        Me.L_maxi.Size = New System.Drawing.Size(40, 13)
        Me.L_maxi.TabIndex = 4
        Me.L_maxi.Text = "L_maxi"
        '
        'T_maxi
        '
        Me.T_maxi.Location = New System.Drawing.Point(207, 78)
        Me.T_maxi.Name = "T_maxi"
        Me.T_maxi.Size = New System.Drawing.Size(56, 20)
        Me.T_maxi.TabIndex = 3
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(26, 113)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(194, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Photo_h00.jpg , .... , Photo_h23.jpg"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(26, 80)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Photo_1.jpg , Photo_2.jpg , ..."
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(26, 42)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Photo.jpg"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'FTP_on
        '
        Me.FTP_on.AutoSize = True
        Me.FTP_on.Location = New System.Drawing.Point(17, 10)
        Me.FTP_on.Name = "FTP_on"
        Me.FTP_on.Size = New System.Drawing.Size(63, 17)
        Me.FTP_on.TabIndex = 12
        Me.FTP_on.Text = "FTP On"
        Me.FTP_on.UseVisualStyleBackColor = True
        '
        'Form_FTP
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(595, 277)
        Me.Controls.Add(Me.FTP_on)
        Me.Controls.Add(Me.FTP_send)
        Me.Controls.Add(Me.G_FTP_para)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_FTP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form_parametre_FTP"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.G_FTP_para.ResumeLayout(False)
        Me.G_FTP_para.PerformLayout()
        Me.FTP_send.ResumeLayout(False)
        Me.FTP_send.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents L_serveur As System.Windows.Forms.Label
    Friend WithEvents L_username As System.Windows.Forms.Label
    Friend WithEvents L_password As System.Windows.Forms.Label
    Friend WithEvents L_directory As System.Windows.Forms.Label
    Friend WithEvents T_serveur As System.Windows.Forms.TextBox
    Friend WithEvents T_user As System.Windows.Forms.TextBox
    Friend WithEvents T_password As System.Windows.Forms.TextBox
    Friend WithEvents T_directory As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents G_FTP_para As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Test_ftp As System.Windows.Forms.Button
    Friend WithEvents L_test_ftp As System.Windows.Forms.Label
    Friend WithEvents FTP_send As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents L_maxi As System.Windows.Forms.Label
    Friend WithEvents T_maxi As System.Windows.Forms.TextBox
    Friend WithEvents FTP_on As System.Windows.Forms.CheckBox

End Class
