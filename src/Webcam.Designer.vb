<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Webcam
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Webcam))
        Me.PictureBox_cam = New System.Windows.Forms.PictureBox
        Me.PictureBox_photo = New System.Windows.Forms.PictureBox
        Me.Controles = New System.Windows.Forms.Panel
        Me.Nom_camera = New System.Windows.Forms.TextBox
        Me.Settings = New System.Windows.Forms.Button
        Me.Starter = New System.Windows.Forms.Button
        Me.Title = New System.Windows.Forms.Button
        Me.Timer_capture = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox_cam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_photo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Controles.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox_cam
        '
        Me.PictureBox_cam.BackColor = System.Drawing.Color.Black
        Me.PictureBox_cam.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_cam.Name = "PictureBox_cam"
        Me.PictureBox_cam.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox_cam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_cam.TabIndex = 0
        Me.PictureBox_cam.TabStop = False
        '
        'PictureBox_photo
        '
        Me.PictureBox_photo.BackColor = System.Drawing.Color.DimGray
        Me.PictureBox_photo.Location = New System.Drawing.Point(320, 0)
        Me.PictureBox_photo.Name = "PictureBox_photo"
        Me.PictureBox_photo.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox_photo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_photo.TabIndex = 1
        Me.PictureBox_photo.TabStop = False
        '
        'Controles
        '
        Me.Controles.Controls.Add(Me.Nom_camera)
        Me.Controles.Controls.Add(Me.Settings)
        Me.Controles.Controls.Add(Me.Starter)
        Me.Controles.Controls.Add(Me.Title)
        Me.Controles.Location = New System.Drawing.Point(0, 240)
        Me.Controles.Name = "Controles"
        Me.Controles.Size = New System.Drawing.Size(640, 28)
        Me.Controles.TabIndex = 2
        '
        'Nom_camera
        '
        Me.Nom_camera.Location = New System.Drawing.Point(3, 4)
        Me.Nom_camera.Name = "Nom_camera"
        Me.Nom_camera.Size = New System.Drawing.Size(110, 20)
        Me.Nom_camera.TabIndex = 0
        '
        'Settings
        '
        Me.Settings.Location = New System.Drawing.Point(116, 2)
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(66, 23)
        Me.Settings.TabIndex = 1
        Me.Settings.Text = "Settings"
        Me.Settings.UseVisualStyleBackColor = True
        '
        'Starter
        '
        Me.Starter.Enabled = False
        Me.Starter.Location = New System.Drawing.Point(184, 2)
        Me.Starter.Name = "Starter"
        Me.Starter.Size = New System.Drawing.Size(66, 23)
        Me.Starter.TabIndex = 2
        Me.Starter.Text = "Starter"
        Me.Starter.UseVisualStyleBackColor = True
        '
        'Title
        '
        Me.Title.Enabled = False
        Me.Title.Location = New System.Drawing.Point(252, 2)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(64, 23)
        Me.Title.TabIndex = 3
        Me.Title.Text = "Title"
        Me.Title.UseVisualStyleBackColor = True
        '
        'Timer_capture
        '
        Me.Timer_capture.Enabled = True
        Me.Timer_capture.Interval = 500
        '
        'Webcam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox_cam)
        Me.Controls.Add(Me.PictureBox_photo)
        Me.Controls.Add(Me.Controles)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Webcam"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Webcam"
        CType(Me.PictureBox_cam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_photo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Controles.ResumeLayout(False)
        Me.Controles.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox_cam As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_photo As System.Windows.Forms.PictureBox
    Friend WithEvents Controles As System.Windows.Forms.Panel
    Friend WithEvents Nom_camera As System.Windows.Forms.TextBox
    Friend WithEvents Settings As System.Windows.Forms.Button
    Friend WithEvents Starter As System.Windows.Forms.Button
    Friend WithEvents Title As System.Windows.Forms.Button
    Friend WithEvents Timer_capture As System.Windows.Forms.Timer
End Class
