<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_setting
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_setting))
        Me.Label_user = New System.Windows.Forms.Label()
        Me.TextBox_utilisateur = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Start_on = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Nb_cam_max = New System.Windows.Forms.Label()
        Me.Group_visu = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PhotosControles = New System.Windows.Forms.RadioButton()
        Me.Photos = New System.Windows.Forms.RadioButton()
        Me.VideoControles = New System.Windows.Forms.RadioButton()
        Me.Video = New System.Windows.Forms.RadioButton()
        Me.Tous = New System.Windows.Forms.RadioButton()
        Me.Group_cameras = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Col1 = New System.Windows.Forms.RadioButton()
        Me.Col2 = New System.Windows.Forms.RadioButton()
        Me.Col3 = New System.Windows.Forms.RadioButton()
        Me.Col4 = New System.Windows.Forms.RadioButton()
        Me.Libre = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Picture_size = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.S1024 = New System.Windows.Forms.RadioButton()
        Me.S800 = New System.Windows.Forms.RadioButton()
        Me.S640 = New System.Windows.Forms.RadioButton()
        Me.S480 = New System.Windows.Forms.RadioButton()
        Me.S320 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Group_visu.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Group_cameras.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Picture_size.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_user
        '
        Me.Label_user.AutoSize = True
        Me.Label_user.Location = New System.Drawing.Point(32, 9)
        Me.Label_user.Name = "Label_user"
        Me.Label_user.Size = New System.Drawing.Size(84, 13)
        Me.Label_user.TabIndex = 0
        Me.Label_user.Text = "Nom d'utilisateur"
        '
        'TextBox_utilisateur
        '
        Me.TextBox_utilisateur.Location = New System.Drawing.Point(136, 6)
        Me.TextBox_utilisateur.Name = "TextBox_utilisateur"
        Me.TextBox_utilisateur.Size = New System.Drawing.Size(128, 20)
        Me.TextBox_utilisateur.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(137, 392)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(235, 32)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(3, 3)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(106, 26)
        Me.OK.TabIndex = 0
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(120, 3)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(102, 26)
        Me.Cancel.TabIndex = 1
        Me.Cancel.Text = "Annuler"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Start_on
        '
        Me.Start_on.AutoSize = True
        Me.Start_on.Location = New System.Drawing.Point(25, 356)
        Me.Start_on.Name = "Start_on"
        Me.Start_on.Size = New System.Drawing.Size(189, 17)
        Me.Start_on.TabIndex = 10
        Me.Start_on.Text = "Lancer au démarrage de Windows"
        Me.Start_on.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(137, 40)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox1.TabIndex = 11
        '
        'Nb_cam_max
        '
        Me.Nb_cam_max.AutoSize = True
        Me.Nb_cam_max.Location = New System.Drawing.Point(32, 43)
        Me.Nb_cam_max.Name = "Nb_cam_max"
        Me.Nb_cam_max.Size = New System.Drawing.Size(102, 13)
        Me.Nb_cam_max.TabIndex = 12
        Me.Nb_cam_max.Text = "Nombre de caméras"
        '
        'Group_visu
        '
        Me.Group_visu.Controls.Add(Me.TableLayoutPanel2)
        Me.Group_visu.Location = New System.Drawing.Point(12, 87)
        Me.Group_visu.Name = "Group_visu"
        Me.Group_visu.Size = New System.Drawing.Size(359, 84)
        Me.Group_visu.TabIndex = 13
        Me.Group_visu.TabStop = False
        Me.Group_visu.Text = "Visualisation"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 142.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PhotosControles, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Photos, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.VideoControles, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Video, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Tous, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 54.87805!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.12195!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(339, 55)
        Me.TableLayoutPanel2.TabIndex = 15
        '
        'PhotosControles
        '
        Me.PhotosControles.AutoSize = True
        Me.PhotosControles.Location = New System.Drawing.Point(200, 33)
        Me.PhotosControles.Name = "PhotosControles"
        Me.PhotosControles.Size = New System.Drawing.Size(117, 17)
        Me.PhotosControles.TabIndex = 3
        Me.PhotosControles.TabStop = True
        Me.PhotosControles.Text = "Photos et Contrôles"
        Me.PhotosControles.UseVisualStyleBackColor = True
        '
        'Photos
        '
        Me.Photos.AutoSize = True
        Me.Photos.Location = New System.Drawing.Point(200, 3)
        Me.Photos.Name = "Photos"
        Me.Photos.Size = New System.Drawing.Size(58, 17)
        Me.Photos.TabIndex = 2
        Me.Photos.TabStop = True
        Me.Photos.Text = "Photos"
        Me.Photos.UseVisualStyleBackColor = True
        '
        'VideoControles
        '
        Me.VideoControles.AutoSize = True
        Me.VideoControles.Location = New System.Drawing.Point(3, 33)
        Me.VideoControles.Name = "VideoControles"
        Me.VideoControles.Size = New System.Drawing.Size(110, 17)
        Me.VideoControles.TabIndex = 3
        Me.VideoControles.TabStop = True
        Me.VideoControles.Text = "Video et contrôles"
        Me.VideoControles.UseVisualStyleBackColor = True
        '
        'Video
        '
        Me.Video.AutoSize = True
        Me.Video.Location = New System.Drawing.Point(3, 3)
        Me.Video.Name = "Video"
        Me.Video.Size = New System.Drawing.Size(52, 17)
        Me.Video.TabIndex = 2
        Me.Video.TabStop = True
        Me.Video.Text = "Video"
        Me.Video.UseVisualStyleBackColor = True
        '
        'Tous
        '
        Me.Tous.AutoSize = True
        Me.Tous.Location = New System.Drawing.Point(135, 3)
        Me.Tous.Name = "Tous"
        Me.Tous.Size = New System.Drawing.Size(49, 17)
        Me.Tous.TabIndex = 4
        Me.Tous.TabStop = True
        Me.Tous.Text = "Tous"
        Me.Tous.UseVisualStyleBackColor = True
        '
        'Group_cameras
        '
        Me.Group_cameras.Controls.Add(Me.TableLayoutPanel3)
        Me.Group_cameras.Location = New System.Drawing.Point(13, 177)
        Me.Group_cameras.Name = "Group_cameras"
        Me.Group_cameras.Size = New System.Drawing.Size(146, 173)
        Me.Group_cameras.TabIndex = 14
        Me.Group_cameras.TabStop = False
        Me.Group_cameras.Text = "Disposition des caméras"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.73809!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.26191!))
        Me.TableLayoutPanel3.Controls.Add(Me.Col1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Col2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Col3, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Col4, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Libre, 0, 4)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(9, 19)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(131, 148)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Col1
        '
        Me.Col1.AutoSize = True
        Me.Col1.Location = New System.Drawing.Point(3, 3)
        Me.Col1.Name = "Col1"
        Me.Col1.Size = New System.Drawing.Size(72, 17)
        Me.Col1.TabIndex = 0
        Me.Col1.TabStop = True
        Me.Col1.Text = "1 colonne"
        Me.Col1.UseVisualStyleBackColor = True
        '
        'Col2
        '
        Me.Col2.AutoSize = True
        Me.Col2.Location = New System.Drawing.Point(3, 32)
        Me.Col2.Name = "Col2"
        Me.Col2.Size = New System.Drawing.Size(77, 17)
        Me.Col2.TabIndex = 1
        Me.Col2.TabStop = True
        Me.Col2.Text = "2 colonnes"
        Me.Col2.UseVisualStyleBackColor = True
        '
        'Col3
        '
        Me.Col3.AutoSize = True
        Me.Col3.Location = New System.Drawing.Point(3, 61)
        Me.Col3.Name = "Col3"
        Me.Col3.Size = New System.Drawing.Size(77, 17)
        Me.Col3.TabIndex = 2
        Me.Col3.TabStop = True
        Me.Col3.Text = "3 colonnes"
        Me.Col3.UseVisualStyleBackColor = True
        '
        'Col4
        '
        Me.Col4.AutoSize = True
        Me.Col4.Location = New System.Drawing.Point(3, 95)
        Me.Col4.Name = "Col4"
        Me.Col4.Size = New System.Drawing.Size(77, 17)
        Me.Col4.TabIndex = 3
        Me.Col4.TabStop = True
        Me.Col4.Text = "4 colonnes"
        Me.Col4.UseVisualStyleBackColor = True
        '
        'Libre
        '
        Me.Libre.AutoSize = True
        Me.Libre.Location = New System.Drawing.Point(3, 123)
        Me.Libre.Name = "Libre"
        Me.Libre.Size = New System.Drawing.Size(48, 17)
        Me.Libre.TabIndex = 4
        Me.Libre.TabStop = True
        Me.Libre.Text = "Libre"
        Me.Libre.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Picture_size
        '
        Me.Picture_size.Controls.Add(Me.TableLayoutPanel4)
        Me.Picture_size.Location = New System.Drawing.Point(184, 177)
        Me.Picture_size.Name = "Picture_size"
        Me.Picture_size.Size = New System.Drawing.Size(172, 172)
        Me.Picture_size.TabIndex = 15
        Me.Picture_size.TabStop = False
        Me.Picture_size.Text = "Picture size"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.S1024, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.S800, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.S640, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.S480, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.S320, 0, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(17, 19)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 5
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(134, 147)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'S1024
        '
        Me.S1024.AutoSize = True
        Me.S1024.Location = New System.Drawing.Point(3, 119)
        Me.S1024.Name = "S1024"
        Me.S1024.Size = New System.Drawing.Size(77, 17)
        Me.S1024.TabIndex = 4
        Me.S1024.TabStop = True
        Me.S1024.Text = "1024 * 780"
        Me.S1024.UseVisualStyleBackColor = True
        '
        'S800
        '
        Me.S800.AutoSize = True
        Me.S800.Location = New System.Drawing.Point(3, 90)
        Me.S800.Name = "S800"
        Me.S800.Size = New System.Drawing.Size(71, 17)
        Me.S800.TabIndex = 3
        Me.S800.TabStop = True
        Me.S800.Text = "800 * 600"
        Me.S800.UseVisualStyleBackColor = True
        '
        'S640
        '
        Me.S640.AutoSize = True
        Me.S640.Location = New System.Drawing.Point(3, 61)
        Me.S640.Name = "S640"
        Me.S640.Size = New System.Drawing.Size(71, 17)
        Me.S640.TabIndex = 2
        Me.S640.TabStop = True
        Me.S640.Text = "640 * 480"
        Me.S640.UseVisualStyleBackColor = True
        '
        'S480
        '
        Me.S480.AutoSize = True
        Me.S480.Location = New System.Drawing.Point(3, 32)
        Me.S480.Name = "S480"
        Me.S480.Size = New System.Drawing.Size(71, 17)
        Me.S480.TabIndex = 1
        Me.S480.TabStop = True
        Me.S480.Text = "480 * 360"
        Me.S480.UseVisualStyleBackColor = True
        '
        'S320
        '
        Me.S320.AutoSize = True
        Me.S320.Location = New System.Drawing.Point(3, 3)
        Me.S320.Name = "S320"
        Me.S320.Size = New System.Drawing.Size(71, 17)
        Me.S320.TabIndex = 0
        Me.S320.TabStop = True
        Me.S320.Text = "320 * 240"
        Me.S320.UseVisualStyleBackColor = True
        '
        'Form_setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 436)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picture_size)
        Me.Controls.Add(Me.Group_cameras)
        Me.Controls.Add(Me.Group_visu)
        Me.Controls.Add(Me.Nb_cam_max)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Start_on)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TextBox_utilisateur)
        Me.Controls.Add(Me.Label_user)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_setting"
        Me.Text = "Form_identite"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Group_visu.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Group_cameras.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Picture_size.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_user As System.Windows.Forms.Label
    Friend WithEvents TextBox_utilisateur As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Start_on As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Nb_cam_max As System.Windows.Forms.Label
    Friend WithEvents Group_visu As System.Windows.Forms.GroupBox
    Friend WithEvents Photos As System.Windows.Forms.RadioButton
    Friend WithEvents Tous As System.Windows.Forms.RadioButton
    Friend WithEvents PhotosControles As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents VideoControles As System.Windows.Forms.RadioButton
    Friend WithEvents Video As System.Windows.Forms.RadioButton
    Friend WithEvents Group_cameras As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Col1 As System.Windows.Forms.RadioButton
    Friend WithEvents Libre As System.Windows.Forms.RadioButton
    Friend WithEvents Col2 As System.Windows.Forms.RadioButton
    Friend WithEvents Col3 As System.Windows.Forms.RadioButton
    Friend WithEvents Col4 As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Picture_size As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents S1024 As System.Windows.Forms.RadioButton
    Friend WithEvents S800 As System.Windows.Forms.RadioButton
    Friend WithEvents S640 As System.Windows.Forms.RadioButton
    Friend WithEvents S480 As System.Windows.Forms.RadioButton
    Friend WithEvents S320 As System.Windows.Forms.RadioButton
End Class
